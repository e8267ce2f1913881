' Defines part of an ActiveReports section report: it declares line and label controls for the
' report layout, plus private arrays of integers, strings, dates and decimals. The constructor
' builds the layout through InitializeComponent, and Dispose passes cleanup on to the base report.
Imports VB = Microsoft.VisualBasic
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class arpl3
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label41 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Each array stays Nothing until it is assigned or ReDim'd, so indexing it earlier throws a
    ''' NullReferenceException.
    ''' </summary>
    Private PLsarakstsID() As Integer

    Private PLgrupakods() As String
    Private PLgrupanosaukums() As String
    Private PLinvnr() As String
    Private CardNumbers() As String
    Private ItemNames() As String
    Private PLsakdatums() As Date
    Private PLsakdokuments() As String
    Private PLfinnoliet() As Decimal
    Private PLnodnoliet() As Decimal
    Private Pldatidatums() As Date
    Private PLpiezime() As String
    Private PLstrukturvieniba() As String
    Private PLfinnolietgadi() As Decimal
    Private PLfinnolietmenesi() As Decimal
    Private PLsum1() As Decimal
    Private PLsum2() As Decimal
    Private PLsum3() As Decimal
    Private PLsum4() As Decimal
    Private PLsum5() As Decimal
    Private PLsum6() As Decimal
    Private PLsum7() As Decimal
    Private PLsum8() As Decimal
    Private PLsum9() As Decimal
    Private PLsum10() As Decimal
    Private PLsum11() As Decimal

    ''' <summary>
    ''' InitializeComponent must run first so that the WithEvents controls exist before anything
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' The base call must stay, because it releases the section report's own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
