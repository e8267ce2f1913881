<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class aralgusaraksts1
    Inherits GrapeCity.ActiveReports.SectionReport

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(aralgusaraksts1))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field32 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field33 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field34 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field35 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field36 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Field38 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line35 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line33 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field2, Me.Field5, Me.Field6, Me.Field8, Me.Field9, Me.Field10, Me.Field11, Me.Field12, Me.Field13, Me.Field14, Me.Field17, Me.Field18, Me.Field19, Me.Field20, Me.Field21, Me.Field22, Me.Field23, Me.Field24, Me.Field25, Me.Field26, Me.Field27, Me.Field28, Me.Field29, Me.Field30, Me.Field31, Me.Field32, Me.Field33, Me.Field34, Me.Field35, Me.Field36, Me.Line10, Me.Field7, Me.Line20, Me.Field38, Me.Label4, Me.Label5, Me.Label16, Me.Label17, Me.Line1, Me.Label18, Me.Label19, Me.Label22, Me.Label1, Me.Label20, Me.Label21, Me.Label15, Me.Label2, Me.Label23, Me.Label6, Me.Label24, Me.Label25, Me.Label26, Me.Label7, Me.Label12, Me.Label13, Me.Label27, Me.Label28, Me.Label29, Me.Label30, Me.Label14, Me.Label31, Me.Label37, Me.Label38, Me.Label39, Me.Line16, Me.Line12, Me.Label40, Me.Line35, Me.Label41, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label32, Me.Label33, Me.Label42, Me.Label34, Me.Line33, Me.TextBox1, Me.TextBox2, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.Line7, Me.Line8})
        Me.Detail.Height = 3.4375!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'Field2
        '
        Me.Field2.CanShrink = True
        Me.Field2.DataField = "2"
        Me.Field2.Height = 0.2362205!
        Me.Field2.Left = 4.72441!
        Me.Field2.Name = "Field2"
        Me.Field2.OutputFormat = resources.GetString("Field2.OutputFormat")
        Me.Field2.Style = "font-size: 9.75pt; text-align: left; ddo-char-set: 186"
        Me.Field2.Text = "2"
        Me.Field2.Top = 0.07874016!
        Me.Field2.Width = 2.362205!
        '
        'Field5
        '
        Me.Field5.DataField = "3"
        Me.Field5.Height = 0.2362205!
        Me.Field5.Left = 4.72441!
        Me.Field5.Name = "Field5"
        Me.Field5.Style = "font-size: 9.75pt; ddo-char-set: 186"
        Me.Field5.Text = "3"
        Me.Field5.Top = 0.3149606!
        Me.Field5.Width = 2.362205!
        '
        'Field6
        '
        Me.Field6.DataField = "4"
        Me.Field6.Height = 0.1574803!
        Me.Field6.Left = 2.519685!
        Me.Field6.Name = "Field6"
        Me.Field6.Style = "font-size: 8.5pt; text-align: center; ddo-char-set: 186"
        Me.Field6.Text = "4"
        Me.Field6.Top = 0.8661418!
        Me.Field6.Width = 0.7874015!
        '
        'Field8
        '
        Me.Field8.DataField = "7"
        Me.Field8.Height = 0.1574804!
        Me.Field8.Left = 2.519685!
        Me.Field8.Name = "Field8"
        Me.Field8.OutputFormat = resources.GetString("Field8.OutputFormat")
        Me.Field8.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field8.Text = "7"
        Me.Field8.Top = 1.023622!
        Me.Field8.Width = 0.7874016!
        '
        'Field9
        '
        Me.Field9.DataField = "8"
        Me.Field9.Height = 0.1574803!
        Me.Field9.Left = 2.519685!
        Me.Field9.Name = "Field9"
        Me.Field9.OutputFormat = resources.GetString("Field9.OutputFormat")
        Me.Field9.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field9.Text = "8"
        Me.Field9.Top = 1.496063!
        Me.Field9.Width = 0.7874016!
        '
        'Field10
        '
        Me.Field10.DataField = "9"
        Me.Field10.Height = 0.1574803!
        Me.Field10.Left = 2.519685!
        Me.Field10.Name = "Field10"
        Me.Field10.OutputFormat = resources.GetString("Field10.OutputFormat")
        Me.Field10.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field10.Text = "9"
        Me.Field10.Top = 1.732284!
        Me.Field10.Width = 0.7874016!
        '
        'Field11
        '
        Me.Field11.DataField = "10"
        Me.Field11.Height = 0.1574804!
        Me.Field11.Left = 2.519685!
        Me.Field11.Name = "Field11"
        Me.Field11.OutputFormat = resources.GetString("Field11.OutputFormat")
        Me.Field11.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field11.Text = "10"
        Me.Field11.Top = 1.889764!
        Me.Field11.Width = 0.7874016!
        '
        'Field12
        '
        Me.Field12.DataField = "12"
        Me.Field12.Height = 0.1574804!
        Me.Field12.Left = 2.519685!
        Me.Field12.Name = "Field12"
        Me.Field12.OutputFormat = resources.GetString("Field12.OutputFormat")
        Me.Field12.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field12.Text = "12"
        Me.Field12.Top = 2.204725!
        Me.Field12.Width = 0.7874016!
        '
        'Field13
        '
        Me.Field13.DataField = "11"
        Me.Field13.Height = 0.1574803!
        Me.Field13.Left = 2.519685!
        Me.Field13.Name = "Field13"
        Me.Field13.OutputFormat = resources.GetString("Field13.OutputFormat")
        Me.Field13.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field13.Text = "11"
        Me.Field13.Top = 2.047244!
        Me.Field13.Width = 0.7874016!
        '
        'Field14
        '
        Me.Field14.DataField = "13"
        Me.Field14.Height = 0.1574804!
        Me.Field14.Left = 2.519685!
        Me.Field14.Name = "Field14"
        Me.Field14.OutputFormat = resources.GetString("Field14.OutputFormat")
        Me.Field14.Style = "font-size: 8.5pt; text-align: right; white-space: nowrap; ddo-char-set: 186"
        Me.Field14.Text = "13"
        Me.Field14.Top = 2.362205!
        Me.Field14.Width = 0.7874016!
        '
        'Field17
        '
        Me.Field17.DataField = "14"
        Me.Field17.Height = 0.1574802!
        Me.Field17.Left = 2.519685!
        Me.Field17.Name = "Field17"
        Me.Field17.OutputFormat = resources.GetString("Field17.OutputFormat")
        Me.Field17.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field17.Text = "14"
        Me.Field17.Top = 2.519685!
        Me.Field17.Width = 0.7874016!
        '
        'Field18
        '
        Me.Field18.DataField = "15"
        Me.Field18.Height = 0.1574803!
        Me.Field18.Left = 2.519685!
        Me.Field18.Name = "Field18"
        Me.Field18.OutputFormat = resources.GetString("Field18.OutputFormat")
        Me.Field18.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field18.Text = "15"
        Me.Field18.Top = 2.677165!
        Me.Field18.Width = 0.7874016!
        '
        'Field19
        '
        Me.Field19.DataField = "16"
        Me.Field19.Height = 0.1574804!
        Me.Field19.Left = 2.519685!
        Me.Field19.Name = "Field19"
        Me.Field19.OutputFormat = resources.GetString("Field19.OutputFormat")
        Me.Field19.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field19.Text = "16"
        Me.Field19.Top = 2.834646!
        Me.Field19.Width = 0.7874016!
        '
        'Field20
        '
        Me.Field20.DataField = "17"
        Me.Field20.Height = 0.1574804!
        Me.Field20.Left = 2.519685!
        Me.Field20.Name = "Field20"
        Me.Field20.OutputFormat = resources.GetString("Field20.OutputFormat")
        Me.Field20.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field20.Text = "17"
        Me.Field20.Top = 2.992126!
        Me.Field20.Width = 0.7874016!
        '
        'Field21
        '
        Me.Field21.DataField = "18"
        Me.Field21.Height = 0.1574803!
        Me.Field21.Left = 6.141733!
        Me.Field21.Name = "Field21"
        Me.Field21.OutputFormat = resources.GetString("Field21.OutputFormat")
        Me.Field21.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field21.Text = "18"
        Me.Field21.Top = 0.8661418!
        Me.Field21.Width = 0.4724412!
        '
        'Field22
        '
        Me.Field22.DataField = "19"
        Me.Field22.Height = 0.1574803!
        Me.Field22.Left = 6.614173!
        Me.Field22.Name = "Field22"
        Me.Field22.OutputFormat = resources.GetString("Field22.OutputFormat")
        Me.Field22.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field22.Text = "19"
        Me.Field22.Top = 0.8661418!
        Me.Field22.Width = 0.4724408!
        '
        'Field23
        '
        Me.Field23.DataField = "20"
        Me.Field23.Height = 0.1574803!
        Me.Field23.Left = 6.141733!
        Me.Field23.Name = "Field23"
        Me.Field23.OutputFormat = resources.GetString("Field23.OutputFormat")
        Me.Field23.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field23.Text = "20"
        Me.Field23.Top = 1.102362!
        Me.Field23.Width = 0.7874019!
        '
        'Field24
        '
        Me.Field24.DataField = "21"
        Me.Field24.Height = 0.1574804!
        Me.Field24.Left = 6.141733!
        Me.Field24.Name = "Field24"
        Me.Field24.OutputFormat = resources.GetString("Field24.OutputFormat")
        Me.Field24.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field24.Text = "21"
        Me.Field24.Top = 1.417323!
        Me.Field24.Width = 0.7874015!
        '
        'Field25
        '
        Me.Field25.DataField = "22"
        Me.Field25.Height = 0.1574804!
        Me.Field25.Left = 6.141733!
        Me.Field25.Name = "Field25"
        Me.Field25.OutputFormat = resources.GetString("Field25.OutputFormat")
        Me.Field25.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field25.Text = "22"
        Me.Field25.Top = 1.574803!
        Me.Field25.Width = 0.7874015!
        '
        'Field26
        '
        Me.Field26.DataField = "23"
        Me.Field26.Height = 0.1574803!
        Me.Field26.Left = 6.141733!
        Me.Field26.Name = "Field26"
        Me.Field26.OutputFormat = resources.GetString("Field26.OutputFormat")
        Me.Field26.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field26.Text = "23"
        Me.Field26.Top = 1.732284!
        Me.Field26.Width = 0.7874015!
        '
        'Field27
        '
        Me.Field27.DataField = "24"
        Me.Field27.Height = 0.1574804!
        Me.Field27.Left = 6.141733!
        Me.Field27.Name = "Field27"
        Me.Field27.OutputFormat = resources.GetString("Field27.OutputFormat")
        Me.Field27.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field27.Text = "24"
        Me.Field27.Top = 1.259843!
        Me.Field27.Width = 0.7874015!
        '
        'Field28
        '
        Me.Field28.DataField = "25"
        Me.Field28.Height = 0.1574804!
        Me.Field28.Left = 6.141733!
        Me.Field28.Name = "Field28"
        Me.Field28.OutputFormat = resources.GetString("Field28.OutputFormat")
        Me.Field28.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field28.Text = "25"
        Me.Field28.Top = 1.889764!
        Me.Field28.Width = 0.7874015!
        '
        'Field29
        '
        Me.Field29.DataField = "26"
        Me.Field29.Height = 0.1574803!
        Me.Field29.Left = 6.141733!
        Me.Field29.Name = "Field29"
        Me.Field29.OutputFormat = resources.GetString("Field29.OutputFormat")
        Me.Field29.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field29.Text = "26"
        Me.Field29.Top = 2.047244!
        Me.Field29.Width = 0.7874015!
        '
        'Field30
        '
        Me.Field30.DataField = "27"
        Me.Field30.Height = 0.1574804!
        Me.Field30.Left = 6.141733!
        Me.Field30.Name = "Field30"
        Me.Field30.OutputFormat = resources.GetString("Field30.OutputFormat")
        Me.Field30.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field30.Text = "27"
        Me.Field30.Top = 2.204725!
        Me.Field30.Width = 0.7874015!
        '
        'Field31
        '
        Me.Field31.DataField = "28"
        Me.Field31.Height = 0.1574804!
        Me.Field31.Left = 6.141733!
        Me.Field31.Name = "Field31"
        Me.Field31.OutputFormat = resources.GetString("Field31.OutputFormat")
        Me.Field31.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field31.Text = "28"
        Me.Field31.Top = 2.362205!
        Me.Field31.Width = 0.7874015!
        '
        'Field32
        '
        Me.Field32.DataField = "29"
        Me.Field32.Height = 0.1574802!
        Me.Field32.Left = 6.141733!
        Me.Field32.Name = "Field32"
        Me.Field32.OutputFormat = resources.GetString("Field32.OutputFormat")
        Me.Field32.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 177"
        Me.Field32.Text = "29"
        Me.Field32.Top = 2.519685!
        Me.Field32.Width = 0.7874015!
        '
        'Field33
        '
        Me.Field33.DataField = "30"
        Me.Field33.Height = 0.1574803!
        Me.Field33.Left = 6.141733!
        Me.Field33.Name = "Field33"
        Me.Field33.OutputFormat = resources.GetString("Field33.OutputFormat")
        Me.Field33.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field33.Text = "30"
        Me.Field33.Top = 2.677165!
        Me.Field33.Width = 0.7874015!
        '
        'Field34
        '
        Me.Field34.DataField = "31"
        Me.Field34.Height = 0.1574804!
        Me.Field34.Left = 6.141733!
        Me.Field34.Name = "Field34"
        Me.Field34.OutputFormat = resources.GetString("Field34.OutputFormat")
        Me.Field34.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field34.Text = "31"
        Me.Field34.Top = 2.834646!
        Me.Field34.Width = 0.7874015!
        '
        'Field35
        '
        Me.Field35.DataField = "32"
        Me.Field35.Height = 0.1574804!
        Me.Field35.Left = 6.141733!
        Me.Field35.Name = "Field35"
        Me.Field35.OutputFormat = resources.GetString("Field35.OutputFormat")
        Me.Field35.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field35.Text = "32"
        Me.Field35.Top = 2.992126!
        Me.Field35.Width = 0.7874015!
        '
        'Field36
        '
        Me.Field36.DataField = "33"
        Me.Field36.Height = 0.1574802!
        Me.Field36.Left = 6.141733!
        Me.Field36.Name = "Field36"
        Me.Field36.OutputFormat = resources.GetString("Field36.OutputFormat")
        Me.Field36.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field36.Text = "33"
        Me.Field36.Top = 3.149606!
        Me.Field36.Width = 0.7874015!
        '
        'Line10
        '
        Me.Line10.Height = 0!
        Me.Line10.Left = 0!
        Me.Line10.LineWeight = 2!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 0!
        Me.Line10.Width = 7.086615!
        Me.Line10.X1 = 0!
        Me.Line10.X2 = 7.086615!
        Me.Line10.Y1 = 0!
        Me.Line10.Y2 = 0!
        '
        'Field7
        '
        Me.Field7.DataField = "6"
        Me.Field7.Height = 0.1574803!
        Me.Field7.Left = 2.519685!
        Me.Field7.Name = "Field7"
        Me.Field7.OutputFormat = resources.GetString("Field7.OutputFormat")
        Me.Field7.Style = "font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Field7.Text = "6"
        Me.Field7.Top = 1.338583!
        Me.Field7.Width = 0.7874015!
        '
        'Line20
        '
        Me.Line20.Height = 0.3149607!
        Me.Line20.Left = 6.614173!
        Me.Line20.LineWeight = 1!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 0.7086614!
        Me.Line20.Width = 0!
        Me.Line20.X1 = 6.614173!
        Me.Line20.X2 = 6.614173!
        Me.Line20.Y1 = 0.7086614!
        Me.Line20.Y2 = 1.023622!
        '
        'Field38
        '
        Me.Field38.DataField = "5"
        Me.Field38.Height = 0.1574803!
        Me.Field38.Left = 2.519685!
        Me.Field38.Name = "Field38"
        Me.Field38.Style = "font-size: 8.5pt; text-align: center; ddo-char-set: 186"
        Me.Field38.Text = "5"
        Me.Field38.Top = 0.7086614!
        Me.Field38.Width = 0.7874015!
        '
        'Label4
        '
        Me.Label4.Height = 0.1574803!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = ""
        Me.Label4.Text = "Darba devējs:"
        Me.Label4.Top = 0.07874016!
        Me.Label4.Width = 0.9448819!
        '
        'Label5
        '
        Me.Label5.Height = 0.1574803!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = ""
        Me.Label5.Text = "Reģistrācijas nr."
        Me.Label5.Top = 0.3937008!
        Me.Label5.Width = 1.023622!
        '
        'Label16
        '
        Me.Label16.Height = 0.1574803!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0.9448819!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = ""
        Me.Label16.Text = "Label16"
        Me.Label16.Top = 0.07874016!
        Me.Label16.Width = 2.598425!
        '
        'Label17
        '
        Me.Label17.Height = 0.1574803!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 1.023622!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = ""
        Me.Label17.Text = "Label17"
        Me.Label17.Top = 0.3937008!
        Me.Label17.Width = 2.519685!
        '
        'Line1
        '
        Me.Line1.Height = 0.5511811!
        Me.Line1.Left = 3.622047!
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 0!
        Me.Line1.X1 = 3.622047!
        Me.Line1.X2 = 3.622047!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0.5511811!
        '
        'Label18
        '
        Me.Label18.Height = 0.2362205!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 3.700788!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = ""
        Me.Label18.Text = "Darba ņēmējs:"
        Me.Label18.Top = 0.07874016!
        Me.Label18.Width = 1.023622!
        '
        'Label19
        '
        Me.Label19.Height = 0.2362205!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 3.700788!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = ""
        Me.Label19.Text = "Personas kods:"
        Me.Label19.Top = 0.3149606!
        Me.Label19.Width = 1.023622!
        '
        'Label22
        '
        Me.Label22.Height = 0.1574803!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 9pt; font-weight: bold; text-align: center; text-decoration: underli" & _
    "ne; ddo-char-set: 186"
        Me.Label22.Text = "Label22"
        Me.Label22.Top = 0.5511811!
        Me.Label22.Width = 7.086615!
        '
        'Label1
        '
        Me.Label1.Height = 0.1574803!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = "Adrese:"
        Me.Label1.Top = 0.2362205!
        Me.Label1.Width = 0.9448819!
        '
        'Label20
        '
        Me.Label20.Height = 0.1574803!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 0.9448819!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = ""
        Me.Label20.Text = "Label20"
        Me.Label20.Top = 0.2362205!
        Me.Label20.Width = 2.598425!
        '
        'Label21
        '
        Me.Label21.Height = 0.1574803!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label21.Text = "Plānotās darba dienas"
        Me.Label21.Top = 0.7086614!
        Me.Label21.Width = 2.362205!
        '
        'Label15
        '
        Me.Label15.Height = 0.1574803!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label15.Text = "Faktiski nostrādātās dienas"
        Me.Label15.Top = 0.8661418!
        Me.Label15.Width = 2.362205!
        '
        'Label2
        '
        Me.Label2.Height = 0.1574803!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label2.Text = "Aprēķinātā apmaksa par darba stundām"
        Me.Label2.Top = 1.496063!
        Me.Label2.Width = 2.362205!
        '
        'Label23
        '
        Me.Label23.Height = 0.1574804!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label23.Text = "vai faktiski nostrādātās stundas"
        Me.Label23.Top = 1.338583!
        Me.Label23.Width = 2.362205!
        '
        'Label6
        '
        Me.Label6.Height = 0.1574804!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label6.Text = "Aprēķinātā alga par faktiskām darba dienām:"
        Me.Label6.Top = 1.023622!
        Me.Label6.Width = 2.362205!
        '
        'Label24
        '
        Me.Label24.Height = 0.1574803!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 3.622047!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label24.Text = "Darba ņēmēja un devēja VSAOI likmes %:"
        Me.Label24.Top = 0.7086614!
        Me.Label24.Width = 2.440945!
        '
        'Label25
        '
        Me.Label25.Height = 0.1574803!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 3.622047!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label25.Text = "Aprēķ. darba ņēmēja un devēja VSAOI:"
        Me.Label25.Top = 0.8661418!
        Me.Label25.Width = 2.440945!
        '
        'Label26
        '
        Me.Label26.Height = 0.1574803!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 3.622047!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label26.Text = "Neapliekamais minimums:"
        Me.Label26.Top = 1.102362!
        Me.Label26.Width = 2.440945!
        '
        'Label7
        '
        Me.Label7.Height = 0.1574804!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 3.622047!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label7.Text = "Neapliekamais minimums invalīdam:"
        Me.Label7.Top = 1.259843!
        Me.Label7.Width = 2.440945!
        '
        'Label12
        '
        Me.Label12.Height = 0.1574803!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 3.622047!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label12.Text = "Neapliekamais minimums par apgādājamiem:"
        Me.Label12.Top = 1.417323!
        Me.Label12.Width = 2.440945!
        '
        'Label13
        '
        Me.Label13.Height = 0.1574804!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 3.622047!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label13.Text = "Neapliek.minimums pol.represētām personām:"
        Me.Label13.Top = 1.574803!
        Me.Label13.Width = 2.440945!
        '
        'Label27
        '
        Me.Label27.Height = 0.1574803!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 3.622047!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label27.Text = "Neapliek.minimums nacionāli pretoš.k.dalīb.:"
        Me.Label27.Top = 1.732284!
        Me.Label27.Width = 2.440945!
        '
        'Label28
        '
        Me.Label28.Height = 0.1574804!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 3.622047!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label28.Text = "Attaisnotie izdevumi"
        Me.Label28.Top = 1.889764!
        Me.Label28.Width = 2.440945!
        '
        'Label29
        '
        Me.Label29.Height = 0.1574803!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 3.622047!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label29.Text = "Ar nodokli neapliek. iemaksas pensiju fondā"
        Me.Label29.Top = 2.047244!
        Me.Label29.Width = 2.440945!
        '
        'Label30
        '
        Me.Label30.Height = 0.1574804!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 3.622047!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label30.Text = "Ienākums, no kura ietur iedzīv.ienāk.nodokli:"
        Me.Label30.Top = 2.204725!
        Me.Label30.Width = 2.440945!
        '
        'Label14
        '
        Me.Label14.Height = 0.1574804!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 3.622047!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label14.Text = "Aprēķināts iedzīvotāju ienākuma nodoklis:"
        Me.Label14.Top = 2.362205!
        Me.Label14.Width = 2.440945!
        '
        'Label31
        '
        Me.Label31.Height = 0.1574802!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 3.622047!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label31.Text = "Iemaksas pensiju fondā:"
        Me.Label31.Top = 2.519685!
        Me.Label31.Width = 2.440945!
        '
        'Label37
        '
        Me.Label37.Height = 0.1574803!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 3.622047!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label37.Text = "Atvilkumi:"
        Me.Label37.Top = 2.677165!
        Me.Label37.Width = 2.440945!
        '
        'Label38
        '
        Me.Label38.Height = 0.1574804!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 3.622047!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label38.Text = "Iepriekš izmaksāts avanss:"
        Me.Label38.Top = 2.834646!
        Me.Label38.Width = 2.440945!
        '
        'Label39
        '
        Me.Label39.Height = 0.1574804!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 3.622047!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label39.Text = "IETURĒJUMI KOPĀ:"
        Me.Label39.Top = 2.992126!
        Me.Label39.Width = 2.440945!
        '
        'Line16
        '
        Me.Line16.Height = 2.677166!
        Me.Line16.Left = 3.622047!
        Me.Line16.LineWeight = 1!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 0.6299213!
        Me.Line16.Width = 0!
        Me.Line16.X1 = 3.622047!
        Me.Line16.X2 = 3.622047!
        Me.Line16.Y1 = 0.6299213!
        Me.Line16.Y2 = 3.307087!
        '
        'Line12
        '
        Me.Line12.Height = 0!
        Me.Line12.Left = 3.622047!
        Me.Line12.LineWeight = 1!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 2.992126!
        Me.Line12.Width = 3.464568!
        Me.Line12.X1 = 3.622047!
        Me.Line12.X2 = 7.086615!
        Me.Line12.Y1 = 2.992126!
        Me.Line12.Y2 = 2.992126!
        '
        'Label40
        '
        Me.Label40.Height = 0.1574802!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 3.622047!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label40.Text = "IZMAKSA,:"
        Me.Label40.Top = 3.149606!
        Me.Label40.Width = 2.440945!
        '
        'Line35
        '
        Me.Line35.Height = 0!
        Me.Line35.Left = 3.622047!
        Me.Line35.LineWeight = 1!
        Me.Line35.Name = "Line35"
        Me.Line35.Top = 3.149606!
        Me.Line35.Width = 3.464568!
        Me.Line35.X1 = 3.622047!
        Me.Line35.X2 = 7.086615!
        Me.Line35.Y1 = 3.149606!
        Me.Line35.Y2 = 3.149606!
        '
        'Label41
        '
        Me.Label41.Height = 0.1574803!
        Me.Label41.HyperLink = Nothing
        Me.Label41.Left = 0!
        Me.Label41.Name = "Label41"
        Me.Label41.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label41.Text = "Piemaksa"
        Me.Label41.Top = 1.732284!
        Me.Label41.Width = 2.362205!
        '
        'Label8
        '
        Me.Label8.Height = 0.1574804!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label8.Text = "Slimības apmaksa"
        Me.Label8.Top = 1.889764!
        Me.Label8.Width = 2.362205!
        '
        'Label9
        '
        Me.Label9.Height = 0.1574803!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label9.Text = "Atvaļinājuma apmaksa"
        Me.Label9.Top = 2.047244!
        Me.Label9.Width = 2.362205!
        '
        'Label10
        '
        Me.Label10.Height = 0.1574804!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label10.Text = "Virsstundas apmaksa"
        Me.Label10.Top = 2.204725!
        Me.Label10.Width = 2.362205!
        '
        'Label11
        '
        Me.Label11.Height = 0.1574804!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label11.Text = "Naktsdarba apmaksa"
        Me.Label11.Top = 2.362205!
        Me.Label11.Width = 2.362205!
        '
        'Label32
        '
        Me.Label32.Height = 0.1574802!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 0!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label32.Text = "Aprēķinātās iemaksas pensiju fondā"
        Me.Label32.Top = 2.519685!
        Me.Label32.Width = 2.362205!
        '
        'Label33
        '
        Me.Label33.Height = 0.1574803!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 0!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label33.Text = "Citi ienākumi"
        Me.Label33.Top = 2.677165!
        Me.Label33.Width = 2.362205!
        '
        'Label42
        '
        Me.Label42.Height = 0.1574804!
        Me.Label42.HyperLink = Nothing
        Me.Label42.Left = 0!
        Me.Label42.Name = "Label42"
        Me.Label42.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label42.Text = "Neapliekamie ienākumi"
        Me.Label42.Top = 2.834646!
        Me.Label42.Width = 2.362205!
        '
        'Label34
        '
        Me.Label34.Height = 0.1574804!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 0!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label34.Text = "BRUTO KOPĀ"
        Me.Label34.Top = 2.992126!
        Me.Label34.Width = 2.362205!
        '
        'Line33
        '
        Me.Line33.Height = 0!
        Me.Line33.Left = 0!
        Me.Line33.LineWeight = 1!
        Me.Line33.Name = "Line33"
        Me.Line33.Top = 2.992126!
        Me.Line33.Width = 3.622047!
        Me.Line33.X1 = 0!
        Me.Line33.X2 = 3.622047!
        Me.Line33.Y1 = 2.992126!
        Me.Line33.Y2 = 2.992126!
        '
        'TextBox1
        '
        Me.TextBox1.DataField = "34"
        Me.TextBox1.Height = 0.1574804!
        Me.TextBox1.Left = 6.141733!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.TextBox1.Text = "34"
        Me.TextBox1.Top = 0.7086614!
        Me.TextBox1.Width = 0.4724409!
        '
        'TextBox2
        '
        Me.TextBox2.DataField = "35"
        Me.TextBox2.Height = 0.1574804!
        Me.TextBox2.Left = 6.614173!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.TextBox2.Text = "35"
        Me.TextBox2.Top = 0.7086614!
        Me.TextBox2.Width = 0.4724411!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5511811!
        Me.Line2.Width = 7.086615!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.086615!
        Me.Line2.Y1 = 0.5511811!
        Me.Line2.Y2 = 0.5511811!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 6.141733!
        Me.Line3.LineWeight = 1!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.7086614!
        Me.Line3.Width = 0.9448819!
        Me.Line3.X1 = 6.141733!
        Me.Line3.X2 = 7.086615!
        Me.Line3.Y1 = 0.7086614!
        Me.Line3.Y2 = 0.7086614!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 6.141733!
        Me.Line4.LineWeight = 1!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.023622!
        Me.Line4.Width = 0.9448819!
        Me.Line4.X1 = 6.141733!
        Me.Line4.X2 = 7.086615!
        Me.Line4.Y1 = 1.023622!
        Me.Line4.Y2 = 1.023622!
        '
        'Line5
        '
        Me.Line5.Height = 0.3149607!
        Me.Line5.Left = 6.141733!
        Me.Line5.LineWeight = 1!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.7086614!
        Me.Line5.Width = 0!
        Me.Line5.X1 = 6.141733!
        Me.Line5.X2 = 6.141733!
        Me.Line5.Y1 = 0.7086614!
        Me.Line5.Y2 = 1.023622!
        '
        'Line7
        '
        Me.Line7.Height = 0.3149607!
        Me.Line7.Left = 7.086615!
        Me.Line7.LineWeight = 1!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.7086614!
        Me.Line7.Width = 0!
        Me.Line7.X1 = 7.086615!
        Me.Line7.X2 = 7.086615!
        Me.Line7.Y1 = 1.023622!
        Me.Line7.Y2 = 0.7086614!
        '
        'Line8
        '
        Me.Line8.Height = 0!
        Me.Line8.Left = 6.141733!
        Me.Line8.LineWeight = 1!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.8661418!
        Me.Line8.Width = 0.9448819!
        Me.Line8.X1 = 6.141733!
        Me.Line8.X2 = 7.086615!
        Me.Line8.Y1 = 0.8661418!
        Me.Line8.Y2 = 0.8661418!
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label3, Me.Line6})
        Me.PageFooter.Height = 0.1576389!
        Me.PageFooter.Name = "PageFooter"
        '
        'Label3
        '
        Me.Label3.Height = 0.1576389!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.755905!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Label3.Text = "Label3"
        Me.Label3.Top = 0!
        Me.Label3.Width = 4.330555!
        '
        'Line6
        '
        Me.Line6.Height = 0!
        Me.Line6.Left = 0!
        Me.Line6.LineWeight = 1!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0!
        Me.Line6.Width = 7.086615!
        Me.Line6.X1 = 0!
        Me.Line6.X2 = 7.086615!
        Me.Line6.Y1 = 0!
        Me.Line6.Y2 = 0!
        '
        'aralgusaraksts1
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.3937008!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.3937008!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69!
        Me.PageSettings.PaperWidth = 8.27!
        Me.PrintWidth = 7.113271!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'inherit'; font-style: inherit; font-variant: inherit; font-weight: bold; " & _
                    "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'Times New Roman'; font-style: italic; font-variant: inherit; font-weight: bo" & _
                    "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'inherit'; font-style: inherit; font-variant: inherit; font-weight: bold; " & _
                    "font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line33 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line35 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Field38 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label41 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label42 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
