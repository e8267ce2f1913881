' Defines a section report that holds two line and two label controls declared WithEvents, plus
' unsized parallel arrays of per-row asset fields, eleven decimal sum arrays and an integer row
' cursor, all kept as instance state.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class arpl2
    Inherits GrapeCity.ActiveReports.SectionReport

    Friend WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label41 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Declared without bounds, so each array stays Nothing until code assigns it.
    ''' </summary>
    Dim PLsarakstsID() As Integer, PLgrupakods() As String, PLgrupanosaukums() As String, PLinvnr() As String, CardNumbers() As String, AssetNames() As String, PLsakdatums() As DateTime, PLsakdokuments() As String, PLfinnoliet() As Decimal, PLnodnoliet() As Decimal, PLdatidatums() As DateTime, PLpiezime() As String, PLstrukturvieniba() As String, PLfinnolietgadi() As Decimal, PLfinnolietmenesi() As Decimal
    Dim PLsum1() As Decimal, PLsum2() As Decimal, PLsum3() As Decimal, PLsum4() As Decimal, PLsum5() As Decimal, PLsum6() As Decimal, PLsum7() As Decimal, PLsum8() As Decimal, PLsum9() As Decimal, PLsum10() As Decimal, PLsum11() As Decimal
    ''' <summary>
    ''' An Integer field, so it starts at zero.
    ''' </summary>
    Private _currentRow As Integer

    ''' <summary>
    ''' Construction does nothing beyond calling InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The branch is empty, so no field of this class is released here.
        If disposing Then
        End If
        ' Runs whether disposing is True or False, handing all cleanup to the base SectionReport.
        MyBase.Dispose(disposing)
    End Sub
End Class
