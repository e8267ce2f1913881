' Defines an ActiveReports section report that, once instantiated, holds a VistaDB connection
' built from a shared connection string and a command bound to it.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports VistaDB.Provider
Partial Public Class aralgusaraksts
    Inherits GrapeCity.ActiveReports.SectionReport

    Dim _connection As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
    ''' <summary>
    ''' The command starts with empty text, so its SQL must be assigned before it is executed.
    ''' </summary>
    Dim cmd As New VistaDBCommand("", _connection)

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
