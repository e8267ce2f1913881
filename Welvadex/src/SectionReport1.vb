' Sets up ActiveReports section reports. The ardarbatabele1 start handler clears the printer name,
' picks A4 landscape paper and sizes the print width before the report renders. SectionReport1
' builds empty header, detail and footer bands and a Normal style in its constructor.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.ComponentModel
Imports GrapeCity.ActiveReports.Controls
Imports GrapeCity.ActiveReports.Data
Partial Public Class ardarbatabele1
    Inherits SectionReport

    ''' <summary>
    ''' Errors jump to the label below, which passes the report and handler names, Erl and the error
    ''' details to Kluda, then clears the error so it does not propagate.
    ''' </summary>
    Private Sub ardarbatabele1_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
10:     On Error GoTo Kluda



90:       Me.Document.Printer.PrinterName = ""

100:      Me.PageSettings.PaperKind = GrapeCity.ActiveReports.Printing.PaperKind.A4
110:      Me.PageSettings.Orientation = PageOrientation.Landscape '1-portreit 2- landscap !!!!!

120:      Me.PrintWidth = (Me.PageSettings.PaperHeight - 0.1!) - (Me.PageSettings.Margins.Left + Me.PageSettings.Margins.Right)


9000:   Exit Sub
Kluda:
9030:   Kluda(Name, "ardarbatabele1_ReportStart", Erl, Err.Number, Err.Source, Err.Description)
9040:       Err.Clear()
    End Sub


End Class
Public Class SectionReport1
    Inherits SectionReport


    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If (disposing) Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the report designer
    'It can be modified using the report designer.  
    'Do not modify using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        'Do not remove or change the following highlighted line! <-----
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SectionReport1))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.25!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.Height = 2.0!
        Me.Detail.Name = "Detail"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        '
        'SectionReport1
        '
        Me.MasterReport = False
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents PageHeader As PageHeader
    Private WithEvents Detail As Detail
    Private WithEvents PageFooter As PageFooter
End Class
