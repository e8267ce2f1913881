' Declares a section report with page header and footer, lines, labels and text boxes for a client
' id and name, plus a VistaDB connection, command and reader. The constructor runs
' InitializeComponent, and disposal passes straight to the base report.
Imports VistaDB
Imports VistaDB.Engine
Imports VistaDB.DDA
Imports VistaDB.Provider

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

'''<summary>
'''Summary description for aralgusaraksts21.
'''</summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class aralgusaraksts21
    Inherits GrapeCity.ActiveReports.SectionReport

    Friend WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label99 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label100 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents ClientIdField As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents ClientNameField As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Each report instance builds its own connection from a shared connection string, and the
    ''' connection is not opened here.
    ''' </summary>
    Private _connection As VistaDBConnection = New VistaDBConnection(Module1.cnnArTekosoDB_MultiUserReadWrite)
    ''' <summary>
    ''' The command starts with empty text on that connection, so its text must be set before it
    ''' runs.
    ''' </summary>
    Private cmd As VistaDBCommand = New VistaDBCommand("", _connection)
    ''' <summary>
    ''' Stays Nothing until a reader is assigned.
    ''' </summary>
    Private dread As VistaDBDataReader

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing branch is empty, so the base class does all the releasing.
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
