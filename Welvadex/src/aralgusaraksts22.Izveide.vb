' Section report part holding a VistaDB connection and one command bound to it; construction runs
' the component setup.
Imports GrapeCity.ActiveReports.Document.Section



Imports VistaDB.Provider
Partial Public Class aralgusaraksts22
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _dbConnection As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
    ''' <summary>
    ''' Command text starts empty and must be set before executing.
    ''' </summary>
    Private cmd As New VistaDBCommand("", _dbConnection)

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
