Partial Class aralgusaraksts5
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _connection As New VistaDB.Provider.VistaDBConnection(Module1.cnnArTekosoDB_MultiUserReadWrite)
    Private cmd As New VistaDB.Provider.VistaDBCommand("", _connection)

    Public Sub New ()
        MyBase.New ()
        InitializeComponent ()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
