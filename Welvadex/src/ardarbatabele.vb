' Section report holding a VistaDB connection and a command bound to it, both released when the
' report is disposed.
Partial Public Class ardarbatabele
    Inherits GrapeCity.ActiveReports.SectionReport

    Dim _connection As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
    Dim cmd As New VistaDB.Provider.VistaDBCommand("", _connection)

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The command and connection are disposed only on explicit disposal, not from a finalizer.
        If disposing Then
            cmd.Dispose()
            _connection.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
