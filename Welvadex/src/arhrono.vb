Imports GrapeCity.ActiveReports
''' <summary>
''' Section report that prints the rows of frmhrono.IGrid1 in the order the grid holds them, one
''' detail line per row.
''' </summary>
Public Class arhrono
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' A new instance is what starts printing at grid row 0, because am takes its default of 0 when
    ''' the instance is created and nothing else sets it back.
    ''' </summary>
    Public Sub New()
        ' The base SectionReport must exist before InitializeComponent adds sections, controls,
        ' page settings and style rules to it, and Visual Basic requires this call to be the
        ' constructor's first statement.
        MyBase.New()
        '
        ' Required for ActiveReports Designer support
        '
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Zero-based cursor into frmhrono.IGrid1 rows. It is never reset, so a second run of the same
    ''' instance finds the grid already consumed and prints no rows.
    ''' </summary>
    Dim am As Integer

    ''' <summary>
    ''' Registers the unbound fields before any FetchData call. Each name must match a DataField set
    ''' in InitializeComponent, and Field16 builds its grand total from field "8".
    ''' </summary>
    Private Sub arhrono_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
10:     On Error GoTo ErrHandler

20:     Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
30:     Label20.Text = GetAtslega("Company")
40:     Label21.Text = GetAtslega("NMR")
50:     Label3.Text = WelvadexVersija()

60:     Label24.Text = "Atlase: laika periodā no " & IIf(frmhrono.DateTimePicker1.Checked, frmhrono.DateTimePicker1.Value.ToString("dd.MM.yyyy"), "<visi>").ToString & _
        " līdz " & IIf(frmhrono.DateTimePicker2.Checked, frmhrono.DateTimePicker2.Value.ToString("dd.MM.yyyy"), "<visi>").ToString & "; klients: " & frmhrono.Combo1.Text & "; dokumenti: " & _
        frmhrono.Combo3.Text & If(frmhrono.TextBox1.Text = "", "", "; Teksta meklēšana:" & frmhrono.TextBox1.Text)


100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")
140:    Me.Fields.Add("5")
150:    Me.Fields.Add("6")
160:    Me.Fields.Add("7")
170:    Me.Fields.Add("8")
180:    Me.Fields.Add("9")
190:    Me.Fields.Add("Valuta")

8080:   Exit Sub
' Errors are logged through Kluda with Erl, which reports the nearest numbered label, so the
' numeric labels locate the failure. The error is then cleared and the report keeps going.
ErrHandler:
9020:   Kluda("arhrono", "Sub izeja", Erl, Err.Number, Err.Source, Err.Description)
9030:   Err.Clear()

    End Sub


    ''' <summary>
    ''' Called once per detail row. When am passes the last row index it sets EOF and stops; an
    ''' empty grid therefore prints only headers and footers.
    ''' </summary>
    Private Sub arhrono_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo ErrHandler
20:
30:     eArgs.EOF = False
40:     If am > frmhrono.IGrid1.Rows.Count - 1 Then
50:         eArgs.EOF = True
60:         Exit Sub
        End If
100:    Me.Fields("1").Value = frmhrono.IGrid1.Cells(am, "HronoID").Value  ' ID
110:    Me.Fields("2").Value = frmhrono.IGrid1.Cells(am, "1").Value  ' datums
120:    Me.Fields("3").Value = frmhrono.IGrid1.Cells(am, "7").Value 'Dok.Tips
130:    Me.Fields("4").Value = CStr(frmhrono.IGrid1.Cells(am, "Serija").Value) & CStr(frmhrono.IGrid1.Cells(am, "Numurs").Value) 'Dok.Nosaukums
140:    Me.Fields("5").Value = frmhrono.IGrid1.Cells(am, "Pamatojums").Value 'Pamatojums
150:    Me.Fields("6").Value = frmhrono.IGrid1.Cells(am, "5").Text & "" ' PVN režīms
160:    Me.Fields("7").Value = frmhrono.IGrid1.Cells(am, "6").Text & "" 'Valūta
170:    Me.Fields("8").Value = frmhrono.IGrid1.Cells(am, "SummaValutaa").Value 'Summa
171:    Me.Fields("Valuta").Value = frmhrono.IGrid1.Cells(am, "Valuta").Value 'Valūta skaitliskais kods ISO 4217
180:    Me.Fields("9").Value = frmhrono.IGrid1.Cells(am, "3").Value 'Partneris

220:    am += 1

8080:   Exit Sub
' Because am is incremented only at label 220, a failure before it leaves the cursor on the same
' row.
ErrHandler:
9020:   Kluda("arhrono", "arhrono_FetchData", Erl, Err.Number, Err.Source, Err.Description)
9030:   Err.Clear()

    End Sub

    ''' <summary>
    ''' Runs arSetAinava on this report before data is fetched.
    ''' </summary>
    Private Sub ar_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
10:     On Error GoTo ErrHandler
100:    arSetAinava(Me)
9000:   Exit Sub
' If arSetAinava fails, the error is logged under the name of the running method and cleared, so
' the report still renders with whatever page settings are already in place.
ErrHandler:
9030:   Kluda("arhrono", Reflection.MethodInfo.GetCurrentMethod.Name, Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    ''' <summary>
    ''' Column captions are repeated on every page, and most of them share Left and Width with the
    ''' detail field below them. For example, Label11 at 8.031497 with width 0.7090278 sits over
    ''' Field10, and Label14 at 9.133859 sits over Field12.
    ''' </summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' Each FetchData call that leaves EOF False prints this section once. Its height of 0.1666667
    ''' equals the tallest detail fields, so none of them is clipped.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' The page footer holds Line6 as a full-width rule, Label3 with the version text set in
    ''' DataInitialize, and ReportInfo1 with the page counter.
    ''' </summary>
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    ''' <summary>
    ''' The report footer prints once, after the last detail row, and carries the grand total, its
    ''' caption, the signature line and the lines that box the total.
    ''' </summary>
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label20 and Label21 start at 1.889583, which equals the width of Label18 and Label19.
    ''' Because they share those labels' tops (0 and 0.1576389), each value is printed directly
    ''' after its caption on the same row.
    ''' </summary>
    Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label24 is 10.62986 wide, the same as the full-width rules, so the centred filter text from
    ''' DataInitialize is centred across the whole printable row.
    ''' </summary>
    Private Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Detail fields draw only a top border, so each row draws the rule above itself. Line7 in the
    ''' report footer closes the bottom of the last row.
    ''' </summary>
    Private Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Field9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Field10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Field12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Field16 shares Left 8.031497 with Field10, so the total lines up under the Summa column. It
    ''' adds every row's field "8" value as given, and the Valuta code plays no part in the sum.
    ''' </summary>
    Private Field16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Line7 spans 0 to 10.62986 at the top of the report footer and draws the bottom edge of the
    ''' final detail row.
    ''' </summary>
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Line8 runs from 6.929134 to 8.818899 at y 0.2362205, the bottom of the caption and total
    ''' cells.
    ''' </summary>
    Private Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Line, Line4 and Line1 stand at x 6.916667, 8.031497 and 8.818898. They form the left edge,
    ''' the divider and the right edge of the caption and total cells.
    ''' </summary>
    Private Line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Page number and page count come from this format string, so the count is known only after
    ''' the whole report is laid out.
    ''' </summary>
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    ''' <summary>
    ''' Bound to "Valuta", the grid's numeric currency code, and placed between the amount and the
    ''' partner columns.
    ''' </summary>
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Label4 heads the currency-code column; its Left 8.740158 and Width 0.3937001 match TextBox1.
    ''' </summary>
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label holds the static signature line. It sits at the left of the report footer, 0.08333334
    ''' below its top.
    ''' </summary>
    Private Label As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arhrono))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Field16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field1, Me.Field2, Me.Field5, Me.Field6, Me.Field7, Me.Field8, Me.Field9, Me.Field10, Me.Field12, Me.TextBox1})
        Me.Detail.Height = 0.1666667!
        Me.Detail.Name = "Detail"
        '
        'Field1
        '
        Me.Field1.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Field1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field1.CanShrink = True
        Me.Field1.DataField = "1"
        Me.Field1.Height = 0.1576389!
        Me.Field1.Left = 0!
        Me.Field1.Name = "Field1"
        Me.Field1.Style = "font-family: Arial Unicode MS; font-size: 9pt; ddo-char-set: 186"
        Me.Field1.Text = "1"
        Me.Field1.Top = 0!
        Me.Field1.Width = 0.6298611!
        '
        'Field2
        '
        Me.Field2.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Field2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field2.CanShrink = True
        Me.Field2.DataField = "2"
        Me.Field2.Height = 0.1576389!
        Me.Field2.Left = 0.6666667!
        Me.Field2.Name = "Field2"
        Me.Field2.OutputFormat = resources.GetString("Field2.OutputFormat")
        Me.Field2.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: center; ddo-char-s" & _
    "et: 186"
        Me.Field2.Text = "2"
        Me.Field2.Top = 0!
        Me.Field2.Width = 0.6298611!
        '
        'Field5
        '
        Me.Field5.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Field5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field5.DataField = "3"
        Me.Field5.Height = 0.1576389!
        Me.Field5.Left = 1.259722!
        Me.Field5.Name = "Field5"
        Me.Field5.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Field5.Text = "3"
        Me.Field5.Top = 0!
        Me.Field5.Width = 1.338889!
        '
        'Field6
        '
        Me.Field6.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Field6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field6.DataField = "4"
        Me.Field6.Height = 0.1576389!
        Me.Field6.Left = 2.598611!
        Me.Field6.Name = "Field6"
        Me.Field6.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Field6.Text = "4"
        Me.Field6.Top = 0!
        Me.Field6.Width = 0.8659561!
        '
        'Field7
        '
        Me.Field7.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Field7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field7.DataField = "5"
        Me.Field7.Height = 0.1576389!
        Me.Field7.Left = 3.464567!
        Me.Field7.Name = "Field7"
        Me.Field7.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; ddo-char-set: 0"
        Me.Field7.Text = "5"
        Me.Field7.Top = 0!
        Me.Field7.Width = 1.889764!
        '
        'Field8
        '
        Me.Field8.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Field8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field8.DataField = "6"
        Me.Field8.Height = 0.1666667!
        Me.Field8.Left = 5.354331!
        Me.Field8.Name = "Field8"
        Me.Field8.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Field8.Text = "6"
        Me.Field8.Top = 0!
        Me.Field8.Width = 1.417323!
        '
        'Field9
        '
        Me.Field9.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Field9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field9.DataField = "7"
        Me.Field9.Height = 0.1666667!
        Me.Field9.Left = 6.771654!
        Me.Field9.Name = "Field9"
        Me.Field9.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Field9.Text = "7"
        Me.Field9.Top = 0!
        Me.Field9.Width = 1.25!
        '
        'Field10
        '
        Me.Field10.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Field10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field10.DataField = "8"
        Me.Field10.Height = 0.1576389!
        Me.Field10.Left = 8.031497!
        Me.Field10.Name = "Field10"
        Me.Field10.OutputFormat = resources.GetString("Field10.OutputFormat")
        Me.Field10.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: right; ddo-char-set" & _
    ": 186"
        Me.Field10.Text = "8"
        Me.Field10.Top = 0!
        Me.Field10.Width = 0.7090278!
        '
        'Field12
        '
        Me.Field12.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Field12.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field12.DataField = "9"
        Me.Field12.Height = 0.1666667!
        Me.Field12.Left = 9.133859!
        Me.Field12.Name = "Field12"
        Me.Field12.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Field12.Text = "9"
        Me.Field12.Top = 0!
        Me.Field12.Width = 1.532807!
        '
        'TextBox1
        '
        Me.TextBox1.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.DataField = "Valuta"
        Me.TextBox1.Height = 0.1576389!
        Me.TextBox1.Left = 8.740158!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
        Me.TextBox1.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: right; ddo-char-set" & _
    ": 186"
        Me.TextBox1.Text = "Valuta"
        Me.TextBox1.Top = 0!
        Me.TextBox1.Width = 0.3937001!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Label23, Me.Label24})
        Me.ReportHeader.Height = 0.9375!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Label18
        '
        Me.Label18.Height = 0.1576389!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 0!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label18.Text = "Firmas, organizācijas nosaukums:"
        Me.Label18.Top = 0!
        Me.Label18.Width = 1.889583!
        '
        'Label19
        '
        Me.Label19.Height = 0.1576389!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label19.Text = "Reģistrācijas nr."
        Me.Label19.Top = 0.1576389!
        Me.Label19.Width = 1.889583!
        '
        'Label20
        '
        Me.Label20.Height = 0.1576389!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 1.889583!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label20.Text = "Label20"
        Me.Label20.Top = 0!
        Me.Label20.Width = 4.803472!
        '
        'Label21
        '
        Me.Label21.Height = 0.1576389!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 1.889583!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label21.Text = "Label21"
        Me.Label21.Top = 0.1576389!
        Me.Label21.Width = 4.803472!
        '
        'Label23
        '
        Me.Label23.Height = 0.2361111!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.7875!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-family: Arial Unicode MS; font-size: 12pt; font-weight: bold; text-align: ce" & _
    "nter; ddo-char-set: 186"
        Me.Label23.Text = "Hronoloģiskais žurnāls"
        Me.Label23.Top = 0.39375!
        Me.Label23.Width = 9.054861!
        '
        'Label24
        '
        Me.Label24.Height = 0.2368056!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 0!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-family: Arial Unicode MS; font-size: 9pt; text-align: center; ddo-char-set: " & _
    "186"
        Me.Label24.Text = "Label24"
        Me.Label24.Top = 0.7083333!
        Me.Label24.Width = 10.62986!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field16, Me.Label16, Me.Line7, Me.Line8, Me.Line, Me.Line1, Me.Line4, Me.Label})
        Me.ReportFooter.Height = 0.3229167!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Field16
        '
        Me.Field16.DataField = "8"
        Me.Field16.Height = 0.2361111!
        Me.Field16.Left = 8.031497!
        Me.Field16.Name = "Field16"
        Me.Field16.OutputFormat = resources.GetString("Field16.OutputFormat")
        Me.Field16.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: right; ddo-char-set" & _
    ": 186"
        Me.Field16.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Field16.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.Field16.Text = "8"
        Me.Field16.Top = 0!
        Me.Field16.Width = 0.7874009!
        '
        'Label16
        '
        Me.Label16.Height = 0.2361111!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 6.929134!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: right; ddo-char-set" & _
    ": 186"
        Me.Label16.Text = "Pavisam kopā:"
        Me.Label16.Top = 0!
        Me.Label16.Width = 1.102509!
        '
        'Line7
        '
        Me.Line7.Height = 0!
        Me.Line7.Left = 0!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0!
        Me.Line7.Width = 10.62986!
        Me.Line7.X1 = 0!
        Me.Line7.X2 = 10.62986!
        Me.Line7.Y1 = 0!
        Me.Line7.Y2 = 0!
        '
        'Line8
        '
        Me.Line8.Height = 0!
        Me.Line8.Left = 6.929134!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.2362205!
        Me.Line8.Width = 1.889765!
        Me.Line8.X1 = 6.929134!
        Me.Line8.X2 = 8.818899!
        Me.Line8.Y1 = 0.2362205!
        Me.Line8.Y2 = 0.2362205!
        '
        'Line
        '
        Me.Line.Height = 0.25!
        Me.Line.Left = 6.916667!
        Me.Line.LineWeight = 1.0!
        Me.Line.Name = "Line"
        Me.Line.Top = 0!
        Me.Line.Width = 0!
        Me.Line.X1 = 6.916667!
        Me.Line.X2 = 6.916667!
        Me.Line.Y1 = 0.25!
        Me.Line.Y2 = 0!
        '
        'Line1
        '
        Me.Line1.Height = 0.25!
        Me.Line1.Left = 8.818898!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 0!
        Me.Line1.X1 = 8.818898!
        Me.Line1.X2 = 8.818898!
        Me.Line1.Y1 = 0.25!
        Me.Line1.Y2 = 0!
        '
        'Line4
        '
        Me.Line4.Height = 0.25!
        Me.Line4.Left = 8.031497!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0!
        Me.Line4.Width = 0!
        Me.Line4.X1 = 8.031497!
        Me.Line4.X2 = 8.031497!
        Me.Line4.Y1 = 0.25!
        Me.Line4.Y2 = 0!
        '
        'Label
        '
        Me.Label.Height = 0.2362205!
        Me.Label.HyperLink = Nothing
        Me.Label.Left = 0!
        Me.Label.Name = "Label"
        Me.Label.Style = "font-family: Arial Unicode MS; font-size: 9pt; ddo-char-set: 186"
        Me.Label.Text = "Grāmatvedis: ______________"
        Me.Label.Top = 0.08333334!
        Me.Label.Width = 3.149606!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label14, Me.Label4})
        Me.PageHeader.Height = 0.1819445!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label1
        '
        Me.Label1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Height = 0.1576389!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: #FFFFFF; font-family: Arial Unicode MS; font-size: 8.25pt; text-" & _
    "align: center; ddo-char-set: 186"
        Me.Label1.Text = "Kārtas nr."
        Me.Label1.Top = 0!
        Me.Label1.Width = 0.6298611!
        '
        'Label2
        '
        Me.Label2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Height = 0.1576389!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.6298611!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: #FFFFFF; font-family: Arial Unicode MS; font-size: 8.25pt; text-" & _
    "align: center; ddo-char-set: 186"
        Me.Label2.Text = "D.datums"
        Me.Label2.Top = 0!
        Me.Label2.Width = 0.6298611!
        '
        'Label6
        '
        Me.Label6.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Height = 0.1576389!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 1.259722!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: center; ddo-char-set" & _
    ": 186"
        Me.Label6.Text = "Dok.nosaukums"
        Me.Label6.Top = 0!
        Me.Label6.Width = 1.338889!
        '
        'Label7
        '
        Me.Label7.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Height = 0.1574803!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 2.598611!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: center; ddo-char-set" & _
    ": 186"
        Me.Label7.Text = "Sērija, numurs"
        Me.Label7.Top = 0!
        Me.Label7.Width = 0.8659561!
        '
        'Label8
        '
        Me.Label8.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label8.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label8.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label8.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label8.Height = 0.1576389!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 3.464567!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: center; ddo-char-set" & _
    ": 186"
        Me.Label8.Text = "Pamatojums"
        Me.Label8.Top = 0!
        Me.Label8.Width = 1.890015!
        '
        'Label9
        '
        Me.Label9.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Height = 0.1574803!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.354331!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: center; ddo-char-set" & _
    ": 186"
        Me.Label9.Text = "Saimn.dar.ieņ.izdev."
        Me.Label9.Top = 0!
        Me.Label9.Width = 1.417323!
        '
        'Label10
        '
        Me.Label10.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Height = 0.1574803!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 6.771654!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: center; ddo-char-set" & _
    ": 186"
        Me.Label10.Text = "PVN režīms"
        Me.Label10.Top = 0!
        Me.Label10.Width = 1.25!
        '
        'Label11
        '
        Me.Label11.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Height = 0.1574803!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 8.031497!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: center; ddo-char-set" & _
    ": 186"
        Me.Label11.Text = "Summa"
        Me.Label11.Top = 0!
        Me.Label11.Width = 0.7090278!
        '
        'Label14
        '
        Me.Label14.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label14.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label14.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label14.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label14.Height = 0.1574803!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 9.133859!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: center; ddo-char-set" & _
    ": 186"
        Me.Label14.Text = "Klients"
        Me.Label14.Top = 0!
        Me.Label14.Width = 1.532807!
        '
        'Label4
        '
        Me.Label4.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.1576389!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 8.740158!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: center; ddo-char-set" & _
    ": 186"
        Me.Label4.Text = "Valūta"
        Me.Label4.Top = 0!
        Me.Label4.Width = 0.3937001!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label3, Me.Line6, Me.ReportInfo1})
        Me.PageFooter.Height = 0.1666667!
        Me.PageFooter.Name = "PageFooter"
        '
        'Label3
        '
        Me.Label3.Height = 0.1576389!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 6.299305!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; text-align: right; ddo-char-set" & _
    ": 186"
        Me.Label3.Text = "Label3"
        Me.Label3.Top = 0!
        Me.Label3.Width = 4.330555!
        '
        'Line6
        '
        Me.Line6.Height = 0!
        Me.Line6.Left = 0!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0!
        Me.Line6.Width = 10.62986!
        Me.Line6.X1 = 0!
        Me.Line6.X2 = 10.62986!
        Me.Line6.Y1 = 0!
        Me.Line6.Y2 = 0!
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Lpp. {PageNumber} , kopā: {PageCount}"
        Me.ReportInfo1.Height = 0.1574803!
        Me.ReportInfo1.Left = 0!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-family: Arial Unicode MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.ReportInfo1.Top = 0!
        Me.ReportInfo1.Width = 1.417323!
        '
        'arhrono
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.75!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69!
        Me.PageSettings.PaperWidth = 8.27!
        Me.PrintWidth = 10.67708!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
            "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
