''' <summary>
''' Lists one detail row per row of frmSplash.DataGridView1, under column titles in the page header,
''' with the page number, page total and program version in the footer.
''' </summary>
Public Class arsplash

    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' The sections are added to the report in the order PageHeader, Detail, PageFooter, so the
    ''' header titles print above each page's detail rows.
    ''' </summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    ''' <summary>
    ''' Label1 and Label2 have the same Left and Width as Field1 and Field2 (0 and 2.75625, 2.75625
    ''' and 3.936805), which puts each title over its column; change them together.
    ''' </summary>
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Line1 runs along the top of each detail row and Line2 along its bottom (0.1583333), so
    ''' adjacent rows are divided by ruled lines.
    ''' </summary>
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' If WelvadexVersija fails, the error handler clears the error, and Label3 keeps its design
    ''' text "Label3".
    ''' </summary>
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' A running page count, so it shows the current page number.
    ''' </summary>
    Private Field3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The footer reads left to right as Label4, Field3, Label5, Field4 (Left 0, 0.3152778,
    ''' 0.6298611, 1.102083), giving page number then total.
    ''' </summary>
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' A page count with no running total, so it shows the number of pages.
    ''' </summary>
    Private Field4 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' The layout is fixed here, and the data events fill it later.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fields "1" and "2" must exist before FetchData fills them, and their names must match the
    ''' DataField of Field1 and Field2.
    ''' </summary>
    Private Sub arsplash_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize

10:     On Error GoTo ErrorHandler

        ' //  The _DataInitialize_ event is raised once by the reporting engine to 
        ' //  initialize the report. The handler for this event is similar to a 
        ' //  constructor. Place the initialization code in the handler for this 
        ' //  event. The _DataInitialize_ event is raised only once in a page report.

100:    Fields.Add("1")
110:    Fields.Add("2")

120:    Label3.Text = WelvadexVersija()

8080:   Exit Sub

' The error is logged with its Erl line label and then cleared, not raised again.
ErrorHandler:
9020:   Kluda("arsplash", "Sub arsplash_DataInitialize", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)
9030:   Err.Clear()
        ' If Fields.Add fails, the remaining steps are skipped, so Label3 is never set.
        Exit Sub

    End Sub

    ''' <summary>
    ''' Index of the next grid row to print; it is advanced once per fetched row.
    ''' </summary>
    Dim cx As Integer

    ''' <summary>
    ''' With an empty grid, EOF is set on the first call and no detail rows print.
    ''' </summary>
    Private Sub arsplash_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

10:     On Error GoTo ErrorHandler

20:     ' //  Add the event handlers and field object for every row in your data source. 
        ' //  The _FetchData_ event is raised for every row in the data source.

30:     eArgs.EOF = False

40:     If cx > frmSplash.DataGridView1.Rows.Count - 1 Then
50:         eArgs.EOF = True
60:         Exit Sub
        End If

100:    Fields("1").Value = frmSplash.DataGridView1.Rows(cx).Cells("Nosaukums").Value
110:    Fields("2").Value = frmSplash.DataGridView1.Rows(cx).Cells("FailaCels").Value
120:    cx = cx + 1

8080:   Exit Sub

' With three grid rows, calls with cx 0, 1 and 2 print rows, and the fourth call finds 3 > 2 and
' sets EOF.
ErrorHandler:
9020:   Kluda("arsplash", "Sub arsplash_FetchData", CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)
9030:   Err.Clear()
        ' cx advances only after both cells are read, so a failing read leaves cx on the same row.
        Exit Sub

    End Sub

    ''' <summary>
    ''' arSetPortrets runs at report start, before any rows are fetched; the page itself is set up
    ''' as portrait, 8.27 by 11.69 inches.
    ''' </summary>
    Private Sub ar_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

10:     On Error GoTo ErrorHandler

100:    arSetPortrets(Me)

9000:   Exit Sub

' The logged method name is taken by reflection here rather than typed as a literal string.
ErrorHandler:
9030:   Kluda("arsplash", System.Reflection.MethodBase.GetCurrentMethod.Name, CStr(Erl), CStr(Err.Number), Err.Source, Err.Description)
9040:   Err.Clear()

    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arsplash))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Field3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field1, Me.Field2, Me.Line1, Me.Line2})
        Me.Detail.Height = 0.15625!
        Me.Detail.Name = "Detail"
        '
        'Field1
        '
        Me.Field1.CanShrink = true
        Me.Field1.DataField = "1"
        Me.Field1.Height = 0.1576389!
        Me.Field1.Left = 0!
        Me.Field1.Name = "Field1"
        Me.Field1.Style = "font-family: Arial Unicode MS; font-size: 9pt; ddo-char-set: 186"
        Me.Field1.Text = "1"
        Me.Field1.Top = 0!
        Me.Field1.Width = 2.75625!
        '
        'Field2
        '
        Me.Field2.CanShrink = true
        Me.Field2.DataField = "2"
        Me.Field2.Height = 0.1576389!
        Me.Field2.Left = 2.75625!
        Me.Field2.Name = "Field2"
        Me.Field2.Style = "font-family: Arial Unicode MS; font-size: 9.75pt; ddo-char-set: 186"
        Me.Field2.Text = "2"
        Me.Field2.Top = 0!
        Me.Field2.Width = 3.936805!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Width = 6.693056!
        Me.Line1.X1 = 6.693056!
        Me.Line1.X2 = 0.0!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1583333!
        Me.Line2.Width = 6.693056!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.693056!
        Me.Line2.Y1 = 0.1583333!
        Me.Line2.Y2 = 0.1583333!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2})
        Me.PageHeader.Height = 0.2395833!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label1
        '
        Me.Label1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Label1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Label1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Label1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Height = 0.2362205!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: #E0E0E0; font-family: Arial Unicode MS; font-size: 9pt; text-a"& _ 
    "lign: center; ddo-char-set: 186"
        Me.Label1.Text = "Uzņēmuma nosaukums"
        Me.Label1.Top = 0!
        Me.Label1.Width = 2.75625!
        '
        'Label2
        '
        Me.Label2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Label2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Label2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Label2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Label2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Height = 0.2362205!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.75625!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: #E0E0E0; font-family: Arial Unicode MS; font-size: 9pt; text-a"& _ 
    "lign: center; ddo-char-set: 186"
        Me.Label2.Text = "Datubāzes atrašanās vieta"
        Me.Label2.Top = 0!
        Me.Label2.Width = 3.936805!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label3, Me.Line6, Me.Field3, Me.Label4, Me.Label5, Me.Field4})
        Me.PageFooter.Height = 0.1666667!
        Me.PageFooter.Name = "PageFooter"
        '
        'Label3
        '
        Me.Label3.Height = 0.1576389!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.575!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: right; ddo-char-set"& _ 
    ": 186"
        Me.Label3.Text = "Label3"
        Me.Label3.Top = 0!
        Me.Label3.Width = 5.118055!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.0!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.0!
        Me.Line6.Width = 6.693056!
        Me.Line6.X1 = 0.0!
        Me.Line6.X2 = 6.693056!
        Me.Line6.Y1 = 0.0!
        Me.Line6.Y2 = 0.0!
        '
        'Field3
        '
        Me.Field3.Height = 0.1576389!
        Me.Field3.Left = 0.3152778!
        Me.Field3.Name = "Field3"
        Me.Field3.Style = "font-family: Arial Unicode MS; font-size: 9.75pt; ddo-char-set: 186"
        Me.Field3.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Field3.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Field3.Text = "Lpp."
        Me.Field3.Top = 0!
        Me.Field3.Width = 0.3145833!
        '
        'Label4
        '
        Me.Label4.Height = 0.1576389!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-family: Arial Unicode MS; font-size: 9.75pt; ddo-char-set: 186"
        Me.Label4.Text = "Lpp."
        Me.Label4.Top = 0!
        Me.Label4.Width = 0.39375!
        '
        'Label5
        '
        Me.Label5.Height = 0.1576389!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.6298611!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-family: Arial Unicode MS; font-size: 9.75pt; ddo-char-set: 186"
        Me.Label5.Text = ",kopā:"
        Me.Label5.Top = 0!
        Me.Label5.Width = 0.4722222!
        '
        'Field4
        '
        Me.Field4.Height = 0.1576389!
        Me.Field4.Left = 1.102083!
        Me.Field4.Name = "Field4"
        Me.Field4.Style = "font-family: Arial Unicode MS; font-size: 9.75pt; ddo-char-set: 0"
        Me.Field4.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Field4.Text = "Field4"
        Me.Field4.Top = 0!
        Me.Field4.Width = 0.2368056!
        '
        'arsplash
        '
        Me.MasterReport = false
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69!
        Me.PageSettings.PaperWidth = 8.27!
        Me.PrintWidth = 6.708333!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-s"& _ 
                    "ize: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic"& _ 
                    "", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
