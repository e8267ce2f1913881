Partial Public Class aralgusaraksts
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(aralgusaraksts))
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
        Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line28 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line29 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line30 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line31 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line32 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line33 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line34 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line35 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line36 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Field38 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label50 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line37 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label49 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field37 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label51 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.DataBox39 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox40 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox41 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox42 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line38 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line39 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line40 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.DataBox43 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox44 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line41 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line42 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line43 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.DataBox45 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line45 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.DataBox46 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox47 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox48 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox49 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox50 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox51 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox52 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox53 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox54 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox55 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox56 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox57 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox58 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox59 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox60 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox61 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox62 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox63 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox64 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox65 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox66 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DataBox67 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line46 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line47 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line48 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line49 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line50 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line51 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line52 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line53 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line54 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line55 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line56 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line57 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line58 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line59 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line60 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line61 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line62 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line63 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label52 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line44 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label46 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label47 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label48 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Field3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBox67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field2, Me.Field5, Me.Field6, Me.Field8, Me.Field9, Me.Field10, Me.Field11, Me.Field12, Me.Field13, Me.Field14, Me.Field17, Me.Field18, Me.Field19, Me.Field20, Me.Field21, Me.Field22, Me.Field23, Me.Field24, Me.Field25, Me.Field26, Me.Field27, Me.Field28, Me.Field29, Me.Field30, Me.Field31, Me.Field32, Me.Field33, Me.Field34, Me.Field35, Me.Field36, Me.Field1, Me.Line10, Me.Line11, Me.Line12, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Field7, Me.Line17, Me.Line18, Me.Line19, Me.Line20, Me.Line21, Me.Line22, Me.Line23, Me.Line24, Me.Line25, Me.Line26, Me.Line27, Me.Line28, Me.Line29, Me.Line30, Me.Line31, Me.Line32, Me.Line33, Me.Line34, Me.Line35, Me.Line36, Me.Field38, Me.Label50})
        Me.Detail.Height = 0.3958333!
        Me.Detail.Name = "Detail"
        '
        'Field2
        '
        Me.Field2.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Field2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field2.CanShrink = True
        Me.Field2.DataField = "2"
        Me.Field2.Height = 0.1965278!
        Me.Field2.Left = 0.1965278!
        Me.Field2.Name = "Field2"
        Me.Field2.OutputFormat = resources.GetString("Field2.OutputFormat")
        Me.Field2.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: left; ddo-char-set: 186"
        Me.Field2.Text = "2"
        Me.Field2.Top = 0.0!
        Me.Field2.Width = 0.9847222!
        '
        'Field5
        '
        Me.Field5.DataField = "3"
        Me.Field5.Height = 0.1576389!
        Me.Field5.Left = 0.1965278!
        Me.Field5.Name = "Field5"
        Me.Field5.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Field5.Text = "3"
        Me.Field5.Top = 0.2361111!
        Me.Field5.Width = 0.9847222!
        '
        'Field6
        '
        Me.Field6.DataField = "4"
        Me.Field6.Height = 0.1965278!
        Me.Field6.Left = 1.18125!
        Me.Field6.Name = "Field6"
        Me.Field6.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Field6.Text = "4"
        Me.Field6.Top = 0.0!
        Me.Field6.Width = 0.1965278!
        '
        'Field8
        '
        Me.Field8.DataField = "7"
        Me.Field8.Height = 0.1965278!
        Me.Field8.Left = 1.672917!
        Me.Field8.Name = "Field8"
        Me.Field8.OutputFormat = resources.GetString("Field8.OutputFormat")
        Me.Field8.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field8.Text = "7"
        Me.Field8.Top = 0.0!
        Me.Field8.Width = 0.5909722!
        '
        'Field9
        '
        Me.Field9.DataField = "8"
        Me.Field9.Height = 0.1972222!
        Me.Field9.Left = 1.672917!
        Me.Field9.Name = "Field9"
        Me.Field9.OutputFormat = resources.GetString("Field9.OutputFormat")
        Me.Field9.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field9.Text = "8"
        Me.Field9.Top = 0.1965278!
        Me.Field9.Width = 0.5909722!
        '
        'Field10
        '
        Me.Field10.DataField = "9"
        Me.Field10.Height = 0.1965278!
        Me.Field10.Left = 2.263889!
        Me.Field10.Name = "Field10"
        Me.Field10.OutputFormat = resources.GetString("Field10.OutputFormat")
        Me.Field10.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field10.Text = "9"
        Me.Field10.Top = 0.0!
        Me.Field10.Width = 0.39375!
        '
        'Field11
        '
        Me.Field11.DataField = "10"
        Me.Field11.Height = 0.1972222!
        Me.Field11.Left = 2.263889!
        Me.Field11.Name = "Field11"
        Me.Field11.OutputFormat = resources.GetString("Field11.OutputFormat")
        Me.Field11.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field11.Text = "10"
        Me.Field11.Top = 0.1965278!
        Me.Field11.Width = 0.39375!
        '
        'Field12
        '
        Me.Field12.DataField = "12"
        Me.Field12.Height = 0.1965278!
        Me.Field12.Left = 3.051389!
        Me.Field12.Name = "Field12"
        Me.Field12.OutputFormat = resources.GetString("Field12.OutputFormat")
        Me.Field12.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field12.Text = "12"
        Me.Field12.Top = 0.0!
        Me.Field12.Width = 0.39375!
        '
        'Field13
        '
        Me.Field13.DataField = "11"
        Me.Field13.Height = 0.39375!
        Me.Field13.Left = 2.657639!
        Me.Field13.Name = "Field13"
        Me.Field13.OutputFormat = resources.GetString("Field13.OutputFormat")
        Me.Field13.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field13.Text = "11"
        Me.Field13.Top = 0.0!
        Me.Field13.Width = 0.39375!
        '
        'Field14
        '
        Me.Field14.DataField = "13"
        Me.Field14.Height = 0.1972222!
        Me.Field14.Left = 3.051389!
        Me.Field14.Name = "Field14"
        Me.Field14.OutputFormat = resources.GetString("Field14.OutputFormat")
        Me.Field14.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; white-space: nowrap; ddo-char-set: 186"
        Me.Field14.Text = "13"
        Me.Field14.Top = 0.1965278!
        Me.Field14.Width = 0.39375!
        '
        'Field17
        '
        Me.Field17.DataField = "14"
        Me.Field17.Height = 0.1965278!
        Me.Field17.Left = 3.445139!
        Me.Field17.Name = "Field17"
        Me.Field17.OutputFormat = resources.GetString("Field17.OutputFormat")
        Me.Field17.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field17.Text = "14"
        Me.Field17.Top = 0.0!
        Me.Field17.Width = 0.39375!
        '
        'Field18
        '
        Me.Field18.DataField = "15"
        Me.Field18.Height = 0.1972222!
        Me.Field18.Left = 3.445139!
        Me.Field18.Name = "Field18"
        Me.Field18.OutputFormat = resources.GetString("Field18.OutputFormat")
        Me.Field18.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field18.Text = "15"
        Me.Field18.Top = 0.1965278!
        Me.Field18.Width = 0.39375!
        '
        'Field19
        '
        Me.Field19.DataField = "16"
        Me.Field19.Height = 0.39375!
        Me.Field19.Left = 3.838889!
        Me.Field19.Name = "Field19"
        Me.Field19.OutputFormat = resources.GetString("Field19.OutputFormat")
        Me.Field19.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field19.Text = "16"
        Me.Field19.Top = 0.0!
        Me.Field19.Width = 0.3930556!
        '
        'Field20
        '
        Me.Field20.DataField = "17"
        Me.Field20.Height = 0.39375!
        Me.Field20.Left = 4.231945!
        Me.Field20.Name = "Field20"
        Me.Field20.OutputFormat = resources.GetString("Field20.OutputFormat")
        Me.Field20.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field20.Text = "17"
        Me.Field20.Top = 0.0!
        Me.Field20.Width = 0.5909722!
        '
        'Field21
        '
        Me.Field21.DataField = "18"
        Me.Field21.Height = 0.1965278!
        Me.Field21.Left = 4.822917!
        Me.Field21.Name = "Field21"
        Me.Field21.OutputFormat = resources.GetString("Field21.OutputFormat")
        Me.Field21.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field21.Text = "18"
        Me.Field21.Top = 0.0!
        Me.Field21.Width = 0.4923611!
        '
        'Field22
        '
        Me.Field22.DataField = "19"
        Me.Field22.Height = 0.1972222!
        Me.Field22.Left = 4.822917!
        Me.Field22.Name = "Field22"
        Me.Field22.OutputFormat = resources.GetString("Field22.OutputFormat")
        Me.Field22.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field22.Text = "19"
        Me.Field22.Top = 0.1965278!
        Me.Field22.Width = 0.4923611!
        '
        'Field23
        '
        Me.Field23.DataField = "20"
        Me.Field23.Height = 0.1965278!
        Me.Field23.Left = 5.315278!
        Me.Field23.Name = "Field23"
        Me.Field23.OutputFormat = resources.GetString("Field23.OutputFormat")
        Me.Field23.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field23.Text = "20"
        Me.Field23.Top = 0.0!
        Me.Field23.Width = 0.4916667!
        '
        'Field24
        '
        Me.Field24.DataField = "21"
        Me.Field24.Height = 0.1972222!
        Me.Field24.Left = 5.315278!
        Me.Field24.Name = "Field24"
        Me.Field24.OutputFormat = resources.GetString("Field24.OutputFormat")
        Me.Field24.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field24.Text = "21"
        Me.Field24.Top = 0.1965278!
        Me.Field24.Width = 0.4916667!
        '
        'Field25
        '
        Me.Field25.DataField = "22"
        Me.Field25.Height = 0.1965278!
        Me.Field25.Left = 5.806944!
        Me.Field25.Name = "Field25"
        Me.Field25.OutputFormat = resources.GetString("Field25.OutputFormat")
        Me.Field25.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field25.Text = "22"
        Me.Field25.Top = 0.0!
        Me.Field25.Width = 0.39375!
        '
        'Field26
        '
        Me.Field26.DataField = "23"
        Me.Field26.Height = 0.1972222!
        Me.Field26.Left = 5.806944!
        Me.Field26.Name = "Field26"
        Me.Field26.OutputFormat = resources.GetString("Field26.OutputFormat")
        Me.Field26.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field26.Text = "23"
        Me.Field26.Top = 0.1965278!
        Me.Field26.Width = 0.39375!
        '
        'Field27
        '
        Me.Field27.DataField = "24"
        Me.Field27.Height = 0.1965278!
        Me.Field27.Left = 6.200695!
        Me.Field27.Name = "Field27"
        Me.Field27.OutputFormat = resources.GetString("Field27.OutputFormat")
        Me.Field27.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field27.Text = "24"
        Me.Field27.Top = 0.0!
        Me.Field27.Width = 0.39375!
        '
        'Field28
        '
        Me.Field28.DataField = "25"
        Me.Field28.Height = 0.1972222!
        Me.Field28.Left = 6.200695!
        Me.Field28.Name = "Field28"
        Me.Field28.OutputFormat = resources.GetString("Field28.OutputFormat")
        Me.Field28.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field28.Text = "25"
        Me.Field28.Top = 0.1965278!
        Me.Field28.Width = 0.39375!
        '
        'Field29
        '
        Me.Field29.DataField = "26"
        Me.Field29.Height = 0.39375!
        Me.Field29.Left = 6.594444!
        Me.Field29.Name = "Field29"
        Me.Field29.OutputFormat = resources.GetString("Field29.OutputFormat")
        Me.Field29.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field29.Text = "26"
        Me.Field29.Top = 0.0!
        Me.Field29.Width = 0.39375!
        '
        'Field30
        '
        Me.Field30.DataField = "27"
        Me.Field30.Height = 0.1965278!
        Me.Field30.Left = 6.988194!
        Me.Field30.Name = "Field30"
        Me.Field30.OutputFormat = resources.GetString("Field30.OutputFormat")
        Me.Field30.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field30.Text = "27"
        Me.Field30.Top = 0.0!
        Me.Field30.Width = 0.5902778!
        '
        'Field31
        '
        Me.Field31.DataField = "28"
        Me.Field31.Height = 0.1972222!
        Me.Field31.Left = 6.988194!
        Me.Field31.Name = "Field31"
        Me.Field31.OutputFormat = resources.GetString("Field31.OutputFormat")
        Me.Field31.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field31.Text = "28"
        Me.Field31.Top = 0.1965278!
        Me.Field31.Width = 0.5902778!
        '
        'Field32
        '
        Me.Field32.DataField = "29"
        Me.Field32.Height = 0.1965278!
        Me.Field32.Left = 7.578472!
        Me.Field32.Name = "Field32"
        Me.Field32.OutputFormat = resources.GetString("Field32.OutputFormat")
        Me.Field32.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field32.Text = "29"
        Me.Field32.Top = 0.0!
        Me.Field32.Width = 0.39375!
        '
        'Field33
        '
        Me.Field33.DataField = "30"
        Me.Field33.Height = 0.1972222!
        Me.Field33.Left = 7.578472!
        Me.Field33.Name = "Field33"
        Me.Field33.OutputFormat = resources.GetString("Field33.OutputFormat")
        Me.Field33.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field33.Text = "30"
        Me.Field33.Top = 0.1965278!
        Me.Field33.Width = 0.39375!
        '
        'Field34
        '
        Me.Field34.DataField = "31"
        Me.Field34.Height = 0.39375!
        Me.Field34.Left = 7.972222!
        Me.Field34.Name = "Field34"
        Me.Field34.OutputFormat = resources.GetString("Field34.OutputFormat")
        Me.Field34.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field34.Text = "31"
        Me.Field34.Top = 0.0!
        Me.Field34.Width = 0.4923611!
        '
        'Field35
        '
        Me.Field35.DataField = "32"
        Me.Field35.Height = 0.39375!
        Me.Field35.Left = 8.464583!
        Me.Field35.Name = "Field35"
        Me.Field35.OutputFormat = resources.GetString("Field35.OutputFormat")
        Me.Field35.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field35.Text = "32"
        Me.Field35.Top = 0.0!
        Me.Field35.Width = 0.5902778!
        '
        'Field36
        '
        Me.Field36.DataField = "33"
        Me.Field36.Height = 0.39375!
        Me.Field36.Left = 9.054861!
        Me.Field36.Name = "Field36"
        Me.Field36.OutputFormat = resources.GetString("Field36.OutputFormat")
        Me.Field36.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field36.Text = "33"
        Me.Field36.Top = 0.0!
        Me.Field36.Width = 0.5909722!
        '
        'Field1
        '
        Me.Field1.CanShrink = True
        Me.Field1.DataField = "1"
        Me.Field1.Height = 0.39375!
        Me.Field1.Left = 0.0!
        Me.Field1.Name = "Field1"
        Me.Field1.OutputFormat = resources.GetString("Field1.OutputFormat")
        Me.Field1.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 9pt; ddo-char-set: 186"
        Me.Field1.Text = "1"
        Me.Field1.Top = 0.0!
        Me.Field1.Width = 0.1965278!
        '
        'Line10
        '
        Me.Line10.Height = 0.0!
        Me.Line10.Left = 0.0!
        Me.Line10.LineWeight = 2.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 0.0!
        Me.Line10.Width = 10.62986!
        Me.Line10.X1 = 0.0!
        Me.Line10.X2 = 10.62986!
        Me.Line10.Y1 = 0.0!
        Me.Line10.Y2 = 0.0!
        '
        'Line11
        '
        Me.Line11.Height = 0.0!
        Me.Line11.Left = 1.18125!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 0.1965278!
        Me.Line11.Width = 1.476389!
        Me.Line11.X1 = 1.18125!
        Me.Line11.X2 = 2.657639!
        Me.Line11.Y1 = 0.1965278!
        Me.Line11.Y2 = 0.1965278!
        '
        'Line12
        '
        Me.Line12.Height = 0.0!
        Me.Line12.Left = 3.051389!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0.1965278!
        Me.Line12.Width = 0.7874999!
        Me.Line12.X1 = 3.051389!
        Me.Line12.X2 = 3.838889!
        Me.Line12.Y1 = 0.1965278!
        Me.Line12.Y2 = 0.1965278!
        '
        'Line13
        '
        Me.Line13.Height = 0.0!
        Me.Line13.Left = 4.822917!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 0.1965278!
        Me.Line13.Width = 1.771527!
        Me.Line13.X1 = 4.822917!
        Me.Line13.X2 = 6.594444!
        Me.Line13.Y1 = 0.1965278!
        Me.Line13.Y2 = 0.1965278!
        '
        'Line14
        '
        Me.Line14.Height = 0.0!
        Me.Line14.Left = 6.988194!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 0.1965278!
        Me.Line14.Width = 0.9840279!
        Me.Line14.X1 = 6.988194!
        Me.Line14.X2 = 7.972222!
        Me.Line14.Y1 = 0.1965278!
        Me.Line14.Y2 = 0.1965278!
        '
        'Line15
        '
        Me.Line15.Height = 0.39375!
        Me.Line15.Left = 0.0!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 0.0!
        Me.Line15.Width = 0.0!
        Me.Line15.X1 = 0.0!
        Me.Line15.X2 = 0.0!
        Me.Line15.Y1 = 0.0!
        Me.Line15.Y2 = 0.39375!
        '
        'Line16
        '
        Me.Line16.Height = 0.39375!
        Me.Line16.Left = 10.62986!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 0.0!
        Me.Line16.Width = 0.0!
        Me.Line16.X1 = 10.62986!
        Me.Line16.X2 = 10.62986!
        Me.Line16.Y1 = 0.0!
        Me.Line16.Y2 = 0.39375!
        '
        'Field7
        '
        Me.Field7.DataField = "6"
        Me.Field7.Height = 0.1972222!
        Me.Field7.Left = 1.18125!
        Me.Field7.Name = "Field7"
        Me.Field7.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Field7.Text = "6"
        Me.Field7.Top = 0.1965278!
        Me.Field7.Width = 0.4916667!
        '
        'Line17
        '
        Me.Line17.Height = 0.39375!
        Me.Line17.Left = 0.1965278!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 0.0!
        Me.Line17.Width = 0.0!
        Me.Line17.X1 = 0.1965278!
        Me.Line17.X2 = 0.1965278!
        Me.Line17.Y1 = 0.0!
        Me.Line17.Y2 = 0.39375!
        '
        'Line18
        '
        Me.Line18.Height = 0.39375!
        Me.Line18.Left = 1.18125!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0.0!
        Me.Line18.Width = 0.0!
        Me.Line18.X1 = 1.18125!
        Me.Line18.X2 = 1.18125!
        Me.Line18.Y1 = 0.0!
        Me.Line18.Y2 = 0.39375!
        '
        'Line19
        '
        Me.Line19.Height = 0.39375!
        Me.Line19.Left = 1.672917!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 0.0!
        Me.Line19.Width = 0.0!
        Me.Line19.X1 = 1.672917!
        Me.Line19.X2 = 1.672917!
        Me.Line19.Y1 = 0.0!
        Me.Line19.Y2 = 0.39375!
        '
        'Line20
        '
        Me.Line20.Height = 0.39375!
        Me.Line20.Left = 2.263889!
        Me.Line20.LineWeight = 1.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 0.0!
        Me.Line20.Width = 0.0!
        Me.Line20.X1 = 2.263889!
        Me.Line20.X2 = 2.263889!
        Me.Line20.Y1 = 0.0!
        Me.Line20.Y2 = 0.39375!
        '
        'Line21
        '
        Me.Line21.Height = 0.39375!
        Me.Line21.Left = 2.657639!
        Me.Line21.LineWeight = 1.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 0.0!
        Me.Line21.Width = 0.0!
        Me.Line21.X1 = 2.657639!
        Me.Line21.X2 = 2.657639!
        Me.Line21.Y1 = 0.0!
        Me.Line21.Y2 = 0.39375!
        '
        'Line22
        '
        Me.Line22.Height = 0.39375!
        Me.Line22.Left = 9.645833!
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 0.0!
        Me.Line22.Width = 0.0!
        Me.Line22.X1 = 9.645833!
        Me.Line22.X2 = 9.645833!
        Me.Line22.Y1 = 0.0!
        Me.Line22.Y2 = 0.39375!
        '
        'Line23
        '
        Me.Line23.Height = 0.39375!
        Me.Line23.Left = 9.054861!
        Me.Line23.LineWeight = 1.0!
        Me.Line23.Name = "Line23"
        Me.Line23.Top = 0.0!
        Me.Line23.Width = 0.0!
        Me.Line23.X1 = 9.054861!
        Me.Line23.X2 = 9.054861!
        Me.Line23.Y1 = 0.0!
        Me.Line23.Y2 = 0.39375!
        '
        'Line24
        '
        Me.Line24.Height = 0.39375!
        Me.Line24.Left = 8.464583!
        Me.Line24.LineWeight = 1.0!
        Me.Line24.Name = "Line24"
        Me.Line24.Top = 0.0!
        Me.Line24.Width = 0.0!
        Me.Line24.X1 = 8.464583!
        Me.Line24.X2 = 8.464583!
        Me.Line24.Y1 = 0.0!
        Me.Line24.Y2 = 0.39375!
        '
        'Line25
        '
        Me.Line25.Height = 0.39375!
        Me.Line25.Left = 7.972222!
        Me.Line25.LineWeight = 1.0!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 0.0!
        Me.Line25.Width = 0.0!
        Me.Line25.X1 = 7.972222!
        Me.Line25.X2 = 7.972222!
        Me.Line25.Y1 = 0.39375!
        Me.Line25.Y2 = 0.0!
        '
        'Line26
        '
        Me.Line26.Height = 0.39375!
        Me.Line26.Left = 7.578472!
        Me.Line26.LineWeight = 1.0!
        Me.Line26.Name = "Line26"
        Me.Line26.Top = 0.0!
        Me.Line26.Width = 0.0!
        Me.Line26.X1 = 7.578472!
        Me.Line26.X2 = 7.578472!
        Me.Line26.Y1 = 0.0!
        Me.Line26.Y2 = 0.39375!
        '
        'Line27
        '
        Me.Line27.Height = 0.39375!
        Me.Line27.Left = 6.988194!
        Me.Line27.LineWeight = 1.0!
        Me.Line27.Name = "Line27"
        Me.Line27.Top = 0.0!
        Me.Line27.Width = 0.0!
        Me.Line27.X1 = 6.988194!
        Me.Line27.X2 = 6.988194!
        Me.Line27.Y1 = 0.0!
        Me.Line27.Y2 = 0.39375!
        '
        'Line28
        '
        Me.Line28.Height = 0.39375!
        Me.Line28.Left = 6.594444!
        Me.Line28.LineWeight = 1.0!
        Me.Line28.Name = "Line28"
        Me.Line28.Top = 0.0!
        Me.Line28.Width = 0.0!
        Me.Line28.X1 = 6.594444!
        Me.Line28.X2 = 6.594444!
        Me.Line28.Y1 = 0.0!
        Me.Line28.Y2 = 0.39375!
        '
        'Line29
        '
        Me.Line29.Height = 0.39375!
        Me.Line29.Left = 6.200695!
        Me.Line29.LineWeight = 1.0!
        Me.Line29.Name = "Line29"
        Me.Line29.Top = 0.0!
        Me.Line29.Width = 0.0!
        Me.Line29.X1 = 6.200695!
        Me.Line29.X2 = 6.200695!
        Me.Line29.Y1 = 0.0!
        Me.Line29.Y2 = 0.39375!
        '
        'Line30
        '
        Me.Line30.Height = 0.39375!
        Me.Line30.Left = 5.806944!
        Me.Line30.LineWeight = 1.0!
        Me.Line30.Name = "Line30"
        Me.Line30.Top = 0.0!
        Me.Line30.Width = 0.0!
        Me.Line30.X1 = 5.806944!
        Me.Line30.X2 = 5.806944!
        Me.Line30.Y1 = 0.0!
        Me.Line30.Y2 = 0.39375!
        '
        'Line31
        '
        Me.Line31.Height = 0.39375!
        Me.Line31.Left = 5.315278!
        Me.Line31.LineWeight = 1.0!
        Me.Line31.Name = "Line31"
        Me.Line31.Top = 0.0!
        Me.Line31.Width = 0.0!
        Me.Line31.X1 = 5.315278!
        Me.Line31.X2 = 5.315278!
        Me.Line31.Y1 = 0.0!
        Me.Line31.Y2 = 0.39375!
        '
        'Line32
        '
        Me.Line32.Height = 0.39375!
        Me.Line32.Left = 4.822917!
        Me.Line32.LineWeight = 1.0!
        Me.Line32.Name = "Line32"
        Me.Line32.Top = 0.0!
        Me.Line32.Width = 0.0!
        Me.Line32.X1 = 4.822917!
        Me.Line32.X2 = 4.822917!
        Me.Line32.Y1 = 0.0!
        Me.Line32.Y2 = 0.39375!
        '
        'Line33
        '
        Me.Line33.Height = 0.39375!
        Me.Line33.Left = 4.231945!
        Me.Line33.LineWeight = 1.0!
        Me.Line33.Name = "Line33"
        Me.Line33.Top = 0.0!
        Me.Line33.Width = 0.0!
        Me.Line33.X1 = 4.231945!
        Me.Line33.X2 = 4.231945!
        Me.Line33.Y1 = 0.0!
        Me.Line33.Y2 = 0.39375!
        '
        'Line34
        '
        Me.Line34.Height = 0.39375!
        Me.Line34.Left = 3.838889!
        Me.Line34.LineWeight = 1.0!
        Me.Line34.Name = "Line34"
        Me.Line34.Top = 0.0!
        Me.Line34.Width = 0.0!
        Me.Line34.X1 = 3.838889!
        Me.Line34.X2 = 3.838889!
        Me.Line34.Y1 = 0.0!
        Me.Line34.Y2 = 0.39375!
        '
        'Line35
        '
        Me.Line35.Height = 0.39375!
        Me.Line35.Left = 3.445139!
        Me.Line35.LineWeight = 1.0!
        Me.Line35.Name = "Line35"
        Me.Line35.Top = 0.0!
        Me.Line35.Width = 0.0!
        Me.Line35.X1 = 3.445139!
        Me.Line35.X2 = 3.445139!
        Me.Line35.Y1 = 0.0!
        Me.Line35.Y2 = 0.39375!
        '
        'Line36
        '
        Me.Line36.Height = 0.39375!
        Me.Line36.Left = 3.051389!
        Me.Line36.LineWeight = 1.0!
        Me.Line36.Name = "Line36"
        Me.Line36.Top = 0.0!
        Me.Line36.Width = 0.0!
        Me.Line36.X1 = 3.051389!
        Me.Line36.X2 = 3.051389!
        Me.Line36.Y1 = 0.0!
        Me.Line36.Y2 = 0.39375!
        '
        'Field38
        '
        Me.Field38.DataField = "5"
        Me.Field38.Height = 0.1965278!
        Me.Field38.Left = 1.377778!
        Me.Field38.Name = "Field38"
        Me.Field38.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Field38.Text = "5"
        Me.Field38.Top = 0.0!
        Me.Field38.Width = 0.2951389!
        '
        'Label50
        '
        Me.Label50.Height = 0.1965278!
        Me.Label50.HyperLink = Nothing
        Me.Label50.Left = 1.377778!
        Me.Label50.Name = "Label50"
        Me.Label50.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label50.Text = "/"
        Me.Label50.Top = 0.0!
        Me.Label50.Width = 0.06944445!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Label23, Me.Label24, Me.Label26, Me.Label27, Me.Label28, Me.Label29, Me.Label31, Me.Label16})
        Me.ReportHeader.Height = 0.9895833!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Label18
        '
        Me.Label18.Height = 0.1576389!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 0.0!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label18.Text = "Firmas, organizācijas nosaukums:"
        Me.Label18.Top = 0.0!
        Me.Label18.Width = 5.511806!
        '
        'Label19
        '
        Me.Label19.Height = 0.1576389!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0.0!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label19.Text = "Reģistrācijas nr."
        Me.Label19.Top = 0.1576389!
        Me.Label19.Width = 5.511806!
        '
        'Label20
        '
        Me.Label20.Height = 0.1570046!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 0.0!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 0"
        Me.Label20.Text = "Label20"
        Me.Label20.Top = 0.4729167!
        Me.Label20.Width = 5.511806!
        '
        'Label21
        '
        Me.Label21.Height = 0.1576389!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.0!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label21.Text = "Nodokļu maks. reģ.nr."
        Me.Label21.Top = 0.3152778!
        Me.Label21.Width = 5.511806!
        '
        'Label23
        '
        Me.Label23.Height = 0.1971238!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 3.149306!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 12pt; text-align: right; ddo-char-set: 186"
        Me.Label23.Text = "Algu aprēķinu un izmaksu saraksts Nr."
        Me.Label23.Top = 0.5902778!
        Me.Label23.Width = 3.248611!
        '
        'Label24
        '
        Me.Label24.Height = 0.1965278!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 3.247917!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 9pt; text-align: center; ddo-char-set: 186"
        Me.Label24.Text = "par periodu: menesigadu"
        Me.Label24.Top = 0.7875!
        Me.Label24.Width = 3.936805!
        '
        'Label26
        '
        Me.Label26.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Dot
        Me.Label26.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Dot
        Me.Label26.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Dot
        Me.Label26.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Dot
        Me.Label26.Height = 0.1972222!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 6.397917!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 12pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label26.Text = "Label26"
        Me.Label26.Top = 0.5902778!
        Me.Label26.Width = 1.003658!
        '
        'Label27
        '
        Me.Label27.Height = 0.1576389!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 6.004167!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label27.Text = "ATļauju izmaksat 0000 Ls (hghjyyy Ls 00 sant)"
        Me.Label27.Top = 0.0!
        Me.Label27.Width = 4.625694!
        '
        'Label28
        '
        Me.Label28.Height = 0.1576389!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 6.004167!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label28.Text = "un nosaku izmaksāšanas termiņu līdz 20____.g.____ ____________."
        Me.Label28.Top = 0.1763889!
        Me.Label28.Width = 4.625694!
        '
        'Label29
        '
        Me.Label29.Height = 0.1576389!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 6.004167!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label29.Text = "vadītāja parakts"
        Me.Label29.Top = 0.39375!
        Me.Label29.Width = 4.625694!
        '
        'Label31
        '
        Me.Label31.Height = 0.1972222!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 7.381945!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label31.Text = "Datums: _____________________________________"
        Me.Label31.Top = 0.6888889!
        Me.Label31.Width = 3.247917!
        '
        'Label16
        '
        Me.Label16.Height = 0.1574803!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 7.401575!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label16.Text = "Grāmatveža paraksts: ________________________________"
        Me.Label16.Top = 0.5511811!
        Me.Label16.Width = 3.247917!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label25, Me.Line37, Me.Label49, Me.Field37, Me.Label51, Me.DataBox39, Me.DataBox40, Me.DataBox41, Me.DataBox42, Me.Line38, Me.Line39, Me.Line40, Me.DataBox43, Me.DataBox44, Me.Line41, Me.Line42, Me.Line43, Me.DataBox45, Me.Line45, Me.DataBox46, Me.DataBox47, Me.DataBox48, Me.DataBox49, Me.DataBox50, Me.DataBox51, Me.DataBox52, Me.DataBox53, Me.DataBox54, Me.DataBox55, Me.DataBox56, Me.DataBox57, Me.DataBox58, Me.DataBox59, Me.DataBox60, Me.DataBox61, Me.DataBox62, Me.DataBox63, Me.DataBox64, Me.DataBox65, Me.DataBox66, Me.DataBox67, Me.Line46, Me.Line47, Me.Line48, Me.Line49, Me.Line50, Me.Line51, Me.Line52, Me.Line53, Me.Line54, Me.Line55, Me.Line56, Me.Line57, Me.Line58, Me.Line59, Me.Line60, Me.Line61, Me.Line62, Me.Line63, Me.Label52, Me.Line44})
        Me.ReportFooter.Height = 1.09375!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Label25
        '
        Me.Label25.Height = 0.1972222!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 0.0!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label25.Text = "Pēc šī saraksta izmaksāti _____________ Ls, neizmaksāti _______________ Ls."
        Me.Label25.Top = 0.5902778!
        Me.Label25.Width = 10.62986!
        '
        'Line37
        '
        Me.Line37.Height = 0.0!
        Me.Line37.Left = 0.0!
        Me.Line37.LineWeight = 2.0!
        Me.Line37.Name = "Line37"
        Me.Line37.Top = 0.0!
        Me.Line37.Width = 10.62986!
        Me.Line37.X1 = 0.0!
        Me.Line37.X2 = 10.62986!
        Me.Line37.Y1 = 0.0!
        Me.Line37.Y2 = 0.0!
        '
        'Label49
        '
        Me.Label49.Height = 0.39375!
        Me.Label49.HyperLink = Nothing
        Me.Label49.Left = 0.0!
        Me.Label49.Name = "Label49"
        Me.Label49.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; vertical-align: middle; ddo-char-set: 186"
        Me.Label49.Text = "Kopā, Ls"
        Me.Label49.Top = 0.0!
        Me.Label49.Width = 1.18125!
        '
        'Field37
        '
        Me.Field37.DataField = "4"
        Me.Field37.Height = 0.1965278!
        Me.Field37.Left = 1.082639!
        Me.Field37.Name = "Field37"
        Me.Field37.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Field37.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Field37.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.Field37.Text = "4"
        Me.Field37.Top = 0.0!
        Me.Field37.Width = 0.2951389!
        '
        'Label51
        '
        Me.Label51.Height = 0.1965278!
        Me.Label51.HyperLink = Nothing
        Me.Label51.Left = 1.377778!
        Me.Label51.Name = "Label51"
        Me.Label51.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: left; ddo-char-set: 186"
        Me.Label51.Text = "/"
        Me.Label51.Top = 0.0!
        Me.Label51.Width = 0.09861111!
        '
        'DataBox39
        '
        Me.DataBox39.DataField = "5"
        Me.DataBox39.Height = 0.1965278!
        Me.DataBox39.Left = 1.377778!
        Me.DataBox39.Name = "Field39"
        Me.DataBox39.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox39.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox39.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox39.Text = "5"
        Me.DataBox39.Top = 0.0!
        Me.DataBox39.Width = 0.2951389!
        '
        'DataBox40
        '
        Me.DataBox40.DataField = "6"
        Me.DataBox40.Height = 0.1972222!
        Me.DataBox40.Left = 1.18125!
        Me.DataBox40.Name = "Field40"
        Me.DataBox40.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.DataBox40.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox40.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox40.Text = "6"
        Me.DataBox40.Top = 0.1965278!
        Me.DataBox40.Width = 0.4916667!
        '
        'DataBox41
        '
        Me.DataBox41.DataField = "7"
        Me.DataBox41.Height = 0.1965278!
        Me.DataBox41.Left = 1.672917!
        Me.DataBox41.Name = "Field41"
        Me.DataBox41.OutputFormat = resources.GetString("Field41.OutputFormat")
        Me.DataBox41.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox41.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox41.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox41.Text = "7"
        Me.DataBox41.Top = 0.0!
        Me.DataBox41.Width = 0.5909722!
        '
        'DataBox42
        '
        Me.DataBox42.DataField = "8"
        Me.DataBox42.Height = 0.1972222!
        Me.DataBox42.Left = 1.672917!
        Me.DataBox42.Name = "Field42"
        Me.DataBox42.OutputFormat = resources.GetString("Field42.OutputFormat")
        Me.DataBox42.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox42.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox42.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox42.Text = "8"
        Me.DataBox42.Top = 0.1965278!
        Me.DataBox42.Width = 0.5909722!
        '
        'Line38
        '
        Me.Line38.Height = 0.39375!
        Me.Line38.Left = 0.0!
        Me.Line38.LineWeight = 1.0!
        Me.Line38.Name = "Line38"
        Me.Line38.Top = 0.0!
        Me.Line38.Width = 0.0!
        Me.Line38.X1 = 0.0!
        Me.Line38.X2 = 0.0!
        Me.Line38.Y1 = 0.0!
        Me.Line38.Y2 = 0.39375!
        '
        'Line39
        '
        Me.Line39.Height = 0.39375!
        Me.Line39.Left = 1.18125!
        Me.Line39.LineWeight = 1.0!
        Me.Line39.Name = "Line39"
        Me.Line39.Top = 0.0!
        Me.Line39.Width = 0.0!
        Me.Line39.X1 = 1.18125!
        Me.Line39.X2 = 1.18125!
        Me.Line39.Y1 = 0.0!
        Me.Line39.Y2 = 0.39375!
        '
        'Line40
        '
        Me.Line40.Height = 0.39375!
        Me.Line40.Left = 1.672917!
        Me.Line40.LineWeight = 1.0!
        Me.Line40.Name = "Line40"
        Me.Line40.Top = 0.0!
        Me.Line40.Width = 0.0!
        Me.Line40.X1 = 1.672917!
        Me.Line40.X2 = 1.672917!
        Me.Line40.Y1 = 0.0!
        Me.Line40.Y2 = 0.39375!
        '
        'DataBox43
        '
        Me.DataBox43.DataField = "9"
        Me.DataBox43.Height = 0.1965278!
        Me.DataBox43.Left = 2.263889!
        Me.DataBox43.Name = "Field43"
        Me.DataBox43.OutputFormat = resources.GetString("Field43.OutputFormat")
        Me.DataBox43.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox43.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox43.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox43.Text = "9"
        Me.DataBox43.Top = 0.0!
        Me.DataBox43.Width = 0.39375!
        '
        'DataBox44
        '
        Me.DataBox44.DataField = "10"
        Me.DataBox44.Height = 0.1972222!
        Me.DataBox44.Left = 2.263889!
        Me.DataBox44.Name = "Field44"
        Me.DataBox44.OutputFormat = resources.GetString("Field44.OutputFormat")
        Me.DataBox44.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox44.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox44.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox44.Text = "10"
        Me.DataBox44.Top = 0.1965278!
        Me.DataBox44.Width = 0.39375!
        '
        'Line41
        '
        Me.Line41.Height = 0.0!
        Me.Line41.Left = 1.18125!
        Me.Line41.LineWeight = 1.0!
        Me.Line41.Name = "Line41"
        Me.Line41.Top = 0.1965278!
        Me.Line41.Width = 1.476389!
        Me.Line41.X1 = 1.18125!
        Me.Line41.X2 = 2.657639!
        Me.Line41.Y1 = 0.1965278!
        Me.Line41.Y2 = 0.1965278!
        '
        'Line42
        '
        Me.Line42.Height = 0.39375!
        Me.Line42.Left = 2.263889!
        Me.Line42.LineWeight = 1.0!
        Me.Line42.Name = "Line42"
        Me.Line42.Top = 0.0!
        Me.Line42.Width = 0.0!
        Me.Line42.X1 = 2.263889!
        Me.Line42.X2 = 2.263889!
        Me.Line42.Y1 = 0.0!
        Me.Line42.Y2 = 0.39375!
        '
        'Line43
        '
        Me.Line43.Height = 0.39375!
        Me.Line43.Left = 2.657639!
        Me.Line43.LineWeight = 1.0!
        Me.Line43.Name = "Line43"
        Me.Line43.Top = 0.0!
        Me.Line43.Width = 0.0!
        Me.Line43.X1 = 2.657639!
        Me.Line43.X2 = 2.657639!
        Me.Line43.Y1 = 0.0!
        Me.Line43.Y2 = 0.39375!
        '
        'DataBox45
        '
        Me.DataBox45.DataField = "11"
        Me.DataBox45.Height = 0.39375!
        Me.DataBox45.Left = 2.657639!
        Me.DataBox45.Name = "Field45"
        Me.DataBox45.OutputFormat = resources.GetString("Field45.OutputFormat")
        Me.DataBox45.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox45.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox45.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox45.Text = "11"
        Me.DataBox45.Top = 0.0!
        Me.DataBox45.Width = 0.39375!
        '
        'Line45
        '
        Me.Line45.Height = 0.39375!
        Me.Line45.Left = 3.051389!
        Me.Line45.LineWeight = 1.0!
        Me.Line45.Name = "Line45"
        Me.Line45.Top = 0.0!
        Me.Line45.Width = 0.0!
        Me.Line45.X1 = 3.051389!
        Me.Line45.X2 = 3.051389!
        Me.Line45.Y1 = 0.0!
        Me.Line45.Y2 = 0.39375!
        '
        'DataBox46
        '
        Me.DataBox46.DataField = "12"
        Me.DataBox46.Height = 0.1965278!
        Me.DataBox46.Left = 3.051389!
        Me.DataBox46.Name = "Field46"
        Me.DataBox46.OutputFormat = resources.GetString("Field46.OutputFormat")
        Me.DataBox46.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox46.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox46.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox46.Text = "12"
        Me.DataBox46.Top = 0.0!
        Me.DataBox46.Width = 0.39375!
        '
        'DataBox47
        '
        Me.DataBox47.DataField = "13"
        Me.DataBox47.Height = 0.1972222!
        Me.DataBox47.Left = 3.051389!
        Me.DataBox47.Name = "Field47"
        Me.DataBox47.OutputFormat = resources.GetString("Field47.OutputFormat")
        Me.DataBox47.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox47.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox47.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox47.Text = "13"
        Me.DataBox47.Top = 0.1965278!
        Me.DataBox47.Width = 0.39375!
        '
        'DataBox48
        '
        Me.DataBox48.DataField = "14"
        Me.DataBox48.Height = 0.1965278!
        Me.DataBox48.Left = 3.445139!
        Me.DataBox48.Name = "Field48"
        Me.DataBox48.OutputFormat = resources.GetString("Field48.OutputFormat")
        Me.DataBox48.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox48.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox48.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox48.Text = "14"
        Me.DataBox48.Top = 0.0!
        Me.DataBox48.Width = 0.39375!
        '
        'DataBox49
        '
        Me.DataBox49.DataField = "15"
        Me.DataBox49.Height = 0.1972222!
        Me.DataBox49.Left = 3.445139!
        Me.DataBox49.Name = "Field49"
        Me.DataBox49.OutputFormat = resources.GetString("Field49.OutputFormat")
        Me.DataBox49.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox49.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox49.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox49.Text = "15"
        Me.DataBox49.Top = 0.1965278!
        Me.DataBox49.Width = 0.39375!
        '
        'DataBox50
        '
        Me.DataBox50.DataField = "16"
        Me.DataBox50.Height = 0.39375!
        Me.DataBox50.Left = 3.838889!
        Me.DataBox50.Name = "Field50"
        Me.DataBox50.OutputFormat = resources.GetString("Field50.OutputFormat")
        Me.DataBox50.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox50.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox50.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox50.Text = "16"
        Me.DataBox50.Top = 0.0!
        Me.DataBox50.Width = 0.3930556!
        '
        'DataBox51
        '
        Me.DataBox51.DataField = "17"
        Me.DataBox51.Height = 0.39375!
        Me.DataBox51.Left = 4.231945!
        Me.DataBox51.Name = "Field51"
        Me.DataBox51.OutputFormat = resources.GetString("Field51.OutputFormat")
        Me.DataBox51.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 0"
        Me.DataBox51.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox51.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox51.Text = "17"
        Me.DataBox51.Top = 0.0!
        Me.DataBox51.Width = 0.5909722!
        '
        'DataBox52
        '
        Me.DataBox52.DataField = "18"
        Me.DataBox52.Height = 0.1965278!
        Me.DataBox52.Left = 4.822917!
        Me.DataBox52.Name = "Field52"
        Me.DataBox52.OutputFormat = resources.GetString("Field52.OutputFormat")
        Me.DataBox52.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox52.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox52.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox52.Text = "18"
        Me.DataBox52.Top = 0.0!
        Me.DataBox52.Width = 0.4923611!
        '
        'DataBox53
        '
        Me.DataBox53.DataField = "19"
        Me.DataBox53.Height = 0.1972222!
        Me.DataBox53.Left = 4.822917!
        Me.DataBox53.Name = "Field53"
        Me.DataBox53.OutputFormat = resources.GetString("Field53.OutputFormat")
        Me.DataBox53.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox53.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox53.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox53.Text = "19"
        Me.DataBox53.Top = 0.1965278!
        Me.DataBox53.Width = 0.4923611!
        '
        'DataBox54
        '
        Me.DataBox54.DataField = "20"
        Me.DataBox54.Height = 0.1965278!
        Me.DataBox54.Left = 5.315278!
        Me.DataBox54.Name = "Field54"
        Me.DataBox54.OutputFormat = resources.GetString("Field54.OutputFormat")
        Me.DataBox54.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox54.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox54.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox54.Text = "20"
        Me.DataBox54.Top = 0.0!
        Me.DataBox54.Width = 0.4916667!
        '
        'DataBox55
        '
        Me.DataBox55.DataField = "21"
        Me.DataBox55.Height = 0.1972222!
        Me.DataBox55.Left = 5.315278!
        Me.DataBox55.Name = "Field55"
        Me.DataBox55.OutputFormat = resources.GetString("Field55.OutputFormat")
        Me.DataBox55.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox55.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox55.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox55.Text = "21"
        Me.DataBox55.Top = 0.1965278!
        Me.DataBox55.Width = 0.4916667!
        '
        'DataBox56
        '
        Me.DataBox56.DataField = "22"
        Me.DataBox56.Height = 0.1965278!
        Me.DataBox56.Left = 5.806944!
        Me.DataBox56.Name = "Field56"
        Me.DataBox56.OutputFormat = resources.GetString("Field56.OutputFormat")
        Me.DataBox56.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox56.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox56.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox56.Text = "22"
        Me.DataBox56.Top = 0.0!
        Me.DataBox56.Width = 0.39375!
        '
        'DataBox57
        '
        Me.DataBox57.DataField = "23"
        Me.DataBox57.Height = 0.1972222!
        Me.DataBox57.Left = 5.806944!
        Me.DataBox57.Name = "Field57"
        Me.DataBox57.OutputFormat = resources.GetString("Field57.OutputFormat")
        Me.DataBox57.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox57.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox57.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox57.Text = "23"
        Me.DataBox57.Top = 0.1965278!
        Me.DataBox57.Width = 0.39375!
        '
        'DataBox58
        '
        Me.DataBox58.DataField = "24"
        Me.DataBox58.Height = 0.1965278!
        Me.DataBox58.Left = 6.200695!
        Me.DataBox58.Name = "Field58"
        Me.DataBox58.OutputFormat = resources.GetString("Field58.OutputFormat")
        Me.DataBox58.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox58.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox58.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox58.Text = "24"
        Me.DataBox58.Top = 0.0!
        Me.DataBox58.Width = 0.39375!
        '
        'DataBox59
        '
        Me.DataBox59.DataField = "25"
        Me.DataBox59.Height = 0.1972222!
        Me.DataBox59.Left = 6.200695!
        Me.DataBox59.Name = "Field59"
        Me.DataBox59.OutputFormat = resources.GetString("Field59.OutputFormat")
        Me.DataBox59.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox59.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox59.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox59.Text = "25"
        Me.DataBox59.Top = 0.1965278!
        Me.DataBox59.Width = 0.39375!
        '
        'DataBox60
        '
        Me.DataBox60.DataField = "26"
        Me.DataBox60.Height = 0.39375!
        Me.DataBox60.Left = 6.594444!
        Me.DataBox60.Name = "Field60"
        Me.DataBox60.OutputFormat = resources.GetString("Field60.OutputFormat")
        Me.DataBox60.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox60.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox60.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox60.Text = "26"
        Me.DataBox60.Top = 0.0!
        Me.DataBox60.Width = 0.39375!
        '
        'DataBox61
        '
        Me.DataBox61.DataField = "27"
        Me.DataBox61.Height = 0.1965278!
        Me.DataBox61.Left = 6.988194!
        Me.DataBox61.Name = "Field61"
        Me.DataBox61.OutputFormat = resources.GetString("Field61.OutputFormat")
        Me.DataBox61.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox61.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox61.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox61.Text = "27"
        Me.DataBox61.Top = 0.0!
        Me.DataBox61.Width = 0.5902778!
        '
        'DataBox62
        '
        Me.DataBox62.DataField = "28"
        Me.DataBox62.Height = 0.1972222!
        Me.DataBox62.Left = 6.988194!
        Me.DataBox62.Name = "Field62"
        Me.DataBox62.OutputFormat = resources.GetString("Field62.OutputFormat")
        Me.DataBox62.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox62.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox62.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox62.Text = "28"
        Me.DataBox62.Top = 0.1965278!
        Me.DataBox62.Width = 0.5902778!
        '
        'DataBox63
        '
        Me.DataBox63.DataField = "29"
        Me.DataBox63.Height = 0.1965278!
        Me.DataBox63.Left = 7.578472!
        Me.DataBox63.Name = "Field63"
        Me.DataBox63.OutputFormat = resources.GetString("Field63.OutputFormat")
        Me.DataBox63.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox63.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox63.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox63.Text = "29"
        Me.DataBox63.Top = 0.0!
        Me.DataBox63.Width = 0.39375!
        '
        'DataBox64
        '
        Me.DataBox64.DataField = "30"
        Me.DataBox64.Height = 0.1972222!
        Me.DataBox64.Left = 7.578472!
        Me.DataBox64.Name = "Field64"
        Me.DataBox64.OutputFormat = resources.GetString("Field64.OutputFormat")
        Me.DataBox64.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox64.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox64.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox64.Text = "30"
        Me.DataBox64.Top = 0.1965278!
        Me.DataBox64.Width = 0.39375!
        '
        'DataBox65
        '
        Me.DataBox65.DataField = "31"
        Me.DataBox65.Height = 0.39375!
        Me.DataBox65.Left = 7.972222!
        Me.DataBox65.Name = "Field65"
        Me.DataBox65.OutputFormat = resources.GetString("Field65.OutputFormat")
        Me.DataBox65.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox65.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox65.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox65.Text = "31"
        Me.DataBox65.Top = 0.0!
        Me.DataBox65.Width = 0.4923611!
        '
        'DataBox66
        '
        Me.DataBox66.DataField = "32"
        Me.DataBox66.Height = 0.39375!
        Me.DataBox66.Left = 8.464583!
        Me.DataBox66.Name = "Field66"
        Me.DataBox66.OutputFormat = resources.GetString("Field66.OutputFormat")
        Me.DataBox66.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox66.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox66.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox66.Text = "32"
        Me.DataBox66.Top = 0.0!
        Me.DataBox66.Width = 0.5902778!
        '
        'DataBox67
        '
        Me.DataBox67.DataField = "33"
        Me.DataBox67.Height = 0.39375!
        Me.DataBox67.Left = 9.054861!
        Me.DataBox67.Name = "Field67"
        Me.DataBox67.OutputFormat = resources.GetString("Field67.OutputFormat")
        Me.DataBox67.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.DataBox67.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.DataBox67.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.DataBox67.Text = "33"
        Me.DataBox67.Top = 0.0!
        Me.DataBox67.Width = 0.5909722!
        '
        'Line46
        '
        Me.Line46.Height = 0.39375!
        Me.Line46.Left = 3.838889!
        Me.Line46.LineWeight = 1.0!
        Me.Line46.Name = "Line46"
        Me.Line46.Top = 0.0!
        Me.Line46.Width = 0.0!
        Me.Line46.X1 = 3.838889!
        Me.Line46.X2 = 3.838889!
        Me.Line46.Y1 = 0.0!
        Me.Line46.Y2 = 0.39375!
        '
        'Line47
        '
        Me.Line47.Height = 0.39375!
        Me.Line47.Left = 3.445139!
        Me.Line47.LineWeight = 1.0!
        Me.Line47.Name = "Line47"
        Me.Line47.Top = 0.0!
        Me.Line47.Width = 0.0!
        Me.Line47.X1 = 3.445139!
        Me.Line47.X2 = 3.445139!
        Me.Line47.Y1 = 0.0!
        Me.Line47.Y2 = 0.39375!
        '
        'Line48
        '
        Me.Line48.Height = 0.0!
        Me.Line48.Left = 3.051389!
        Me.Line48.LineWeight = 1.0!
        Me.Line48.Name = "Line48"
        Me.Line48.Top = 0.1965278!
        Me.Line48.Width = 0.7874999!
        Me.Line48.X1 = 3.051389!
        Me.Line48.X2 = 3.838889!
        Me.Line48.Y1 = 0.1965278!
        Me.Line48.Y2 = 0.1965278!
        '
        'Line49
        '
        Me.Line49.Height = 0.39375!
        Me.Line49.Left = 4.231945!
        Me.Line49.LineWeight = 1.0!
        Me.Line49.Name = "Line49"
        Me.Line49.Top = 0.0!
        Me.Line49.Width = 0.0!
        Me.Line49.X1 = 4.231945!
        Me.Line49.X2 = 4.231945!
        Me.Line49.Y1 = 0.0!
        Me.Line49.Y2 = 0.39375!
        '
        'Line50
        '
        Me.Line50.Height = 0.39375!
        Me.Line50.Left = 4.822917!
        Me.Line50.LineWeight = 1.0!
        Me.Line50.Name = "Line50"
        Me.Line50.Top = 0.0!
        Me.Line50.Width = 0.0!
        Me.Line50.X1 = 4.822917!
        Me.Line50.X2 = 4.822917!
        Me.Line50.Y1 = 0.0!
        Me.Line50.Y2 = 0.39375!
        '
        'Line51
        '
        Me.Line51.Height = 0.0!
        Me.Line51.Left = 4.822917!
        Me.Line51.LineWeight = 1.0!
        Me.Line51.Name = "Line51"
        Me.Line51.Top = 0.1965278!
        Me.Line51.Width = 1.771527!
        Me.Line51.X1 = 4.822917!
        Me.Line51.X2 = 6.594444!
        Me.Line51.Y1 = 0.1965278!
        Me.Line51.Y2 = 0.1965278!
        '
        'Line52
        '
        Me.Line52.Height = 0.39375!
        Me.Line52.Left = 5.315278!
        Me.Line52.LineWeight = 1.0!
        Me.Line52.Name = "Line52"
        Me.Line52.Top = 0.0!
        Me.Line52.Width = 0.0!
        Me.Line52.X1 = 5.315278!
        Me.Line52.X2 = 5.315278!
        Me.Line52.Y1 = 0.0!
        Me.Line52.Y2 = 0.39375!
        '
        'Line53
        '
        Me.Line53.Height = 0.39375!
        Me.Line53.Left = 5.806944!
        Me.Line53.LineWeight = 1.0!
        Me.Line53.Name = "Line53"
        Me.Line53.Top = 0.0!
        Me.Line53.Width = 0.0!
        Me.Line53.X1 = 5.806944!
        Me.Line53.X2 = 5.806944!
        Me.Line53.Y1 = 0.0!
        Me.Line53.Y2 = 0.39375!
        '
        'Line54
        '
        Me.Line54.Height = 0.39375!
        Me.Line54.Left = 6.200695!
        Me.Line54.LineWeight = 1.0!
        Me.Line54.Name = "Line54"
        Me.Line54.Top = 0.0!
        Me.Line54.Width = 0.0!
        Me.Line54.X1 = 6.200695!
        Me.Line54.X2 = 6.200695!
        Me.Line54.Y1 = 0.0!
        Me.Line54.Y2 = 0.39375!
        '
        'Line55
        '
        Me.Line55.Height = 0.39375!
        Me.Line55.Left = 6.594444!
        Me.Line55.LineWeight = 1.0!
        Me.Line55.Name = "Line55"
        Me.Line55.Top = 0.0!
        Me.Line55.Width = 0.0!
        Me.Line55.X1 = 6.594444!
        Me.Line55.X2 = 6.594444!
        Me.Line55.Y1 = 0.0!
        Me.Line55.Y2 = 0.39375!
        '
        'Line56
        '
        Me.Line56.Height = 0.39375!
        Me.Line56.Left = 6.988194!
        Me.Line56.LineWeight = 1.0!
        Me.Line56.Name = "Line56"
        Me.Line56.Top = 0.0!
        Me.Line56.Width = 0.0!
        Me.Line56.X1 = 6.988194!
        Me.Line56.X2 = 6.988194!
        Me.Line56.Y1 = 0.0!
        Me.Line56.Y2 = 0.39375!
        '
        'Line57
        '
        Me.Line57.Height = 0.0!
        Me.Line57.Left = 6.988194!
        Me.Line57.LineWeight = 1.0!
        Me.Line57.Name = "Line57"
        Me.Line57.Top = 0.1965278!
        Me.Line57.Width = 0.9840279!
        Me.Line57.X1 = 6.988194!
        Me.Line57.X2 = 7.972222!
        Me.Line57.Y1 = 0.1965278!
        Me.Line57.Y2 = 0.1965278!
        '
        'Line58
        '
        Me.Line58.Height = 0.39375!
        Me.Line58.Left = 7.578472!
        Me.Line58.LineWeight = 1.0!
        Me.Line58.Name = "Line58"
        Me.Line58.Top = 0.0!
        Me.Line58.Width = 0.0!
        Me.Line58.X1 = 7.578472!
        Me.Line58.X2 = 7.578472!
        Me.Line58.Y1 = 0.0!
        Me.Line58.Y2 = 0.39375!
        '
        'Line59
        '
        Me.Line59.Height = 0.39375!
        Me.Line59.Left = 7.972222!
        Me.Line59.LineWeight = 1.0!
        Me.Line59.Name = "Line59"
        Me.Line59.Top = 0.0!
        Me.Line59.Width = 0.0!
        Me.Line59.X1 = 7.972222!
        Me.Line59.X2 = 7.972222!
        Me.Line59.Y1 = 0.39375!
        Me.Line59.Y2 = 0.0!
        '
        'Line60
        '
        Me.Line60.Height = 0.39375!
        Me.Line60.Left = 8.464583!
        Me.Line60.LineWeight = 1.0!
        Me.Line60.Name = "Line60"
        Me.Line60.Top = 0.0!
        Me.Line60.Width = 0.0!
        Me.Line60.X1 = 8.464583!
        Me.Line60.X2 = 8.464583!
        Me.Line60.Y1 = 0.0!
        Me.Line60.Y2 = 0.39375!
        '
        'Line61
        '
        Me.Line61.Height = 0.39375!
        Me.Line61.Left = 9.054861!
        Me.Line61.LineWeight = 1.0!
        Me.Line61.Name = "Line61"
        Me.Line61.Top = 0.0!
        Me.Line61.Width = 0.0!
        Me.Line61.X1 = 9.054861!
        Me.Line61.X2 = 9.054861!
        Me.Line61.Y1 = 0.0!
        Me.Line61.Y2 = 0.39375!
        '
        'Line62
        '
        Me.Line62.Height = 0.39375!
        Me.Line62.Left = 9.645833!
        Me.Line62.LineWeight = 1.0!
        Me.Line62.Name = "Line62"
        Me.Line62.Top = 0.0!
        Me.Line62.Width = 0.0!
        Me.Line62.X1 = 9.645833!
        Me.Line62.X2 = 9.645833!
        Me.Line62.Y1 = 0.0!
        Me.Line62.Y2 = 0.39375!
        '
        'Line63
        '
        Me.Line63.Height = 0.39375!
        Me.Line63.Left = 10.62986!
        Me.Line63.LineWeight = 1.0!
        Me.Line63.Name = "Line63"
        Me.Line63.Top = 0.0!
        Me.Line63.Width = 0.0!
        Me.Line63.X1 = 10.62986!
        Me.Line63.X2 = 10.62986!
        Me.Line63.Y1 = 0.0!
        Me.Line63.Y2 = 0.39375!
        '
        'Label52
        '
        Me.Label52.Height = 0.1965278!
        Me.Label52.HyperLink = Nothing
        Me.Label52.Left = 0.0!
        Me.Label52.Name = "Label52"
        Me.Label52.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label52.Text = "Kasieris:_______________ /__________________/   Datums:_________________; iegrāmatots kases grāmatā ar Nr.______"
        Me.Label52.Top = 0.8861111!
        Me.Label52.Width = 10.62986!
        '
        'Line44
        '
        Me.Line44.Height = 0.0!
        Me.Line44.Left = 0.0!
        Me.Line44.LineWeight = 1.0!
        Me.Line44.Name = "Line44"
        Me.Line44.Top = 0.39375!
        Me.Line44.Width = 10.62986!
        Me.Line44.X1 = 0.0!
        Me.Line44.X2 = 10.62986!
        Me.Line44.Y1 = 0.39375!
        Me.Line44.Y2 = 0.39375!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Label32, Me.Label33, Me.Label34, Me.Label35, Me.Label36, Me.Label37, Me.Label38, Me.Label39, Me.Label40, Me.Label41, Me.Label42, Me.Label43, Me.Label44, Me.Label45, Me.Label46, Me.Label47, Me.Label48})
        Me.PageHeader.Height = 0.8125!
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
        Me.Label1.Height = 0.7875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: rgb(255,255,255); font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label1.Text = "Nr. P. K."
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 0.1965278!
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
        Me.Label2.Height = 0.7875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.1965278!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: rgb(255,255,255); font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label2.Text = "Darbinieks, personas kods"
        Me.Label2.Top = 0.0!
        Me.Label2.Width = 0.9847222!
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
        Me.Label6.Height = 0.7875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 1.18125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label6.Text = "Fakt./ plānotās dienas vai stundas"
        Me.Label6.Top = 0.0!
        Me.Label6.Width = 0.4916667!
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
        Me.Label7.Height = 0.7875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 1.672917!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label7.Text = "Aprēķinātā alga par dienām vai stundām"
        Me.Label7.Top = 0.0!
        Me.Label7.Width = 0.5909722!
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
        Me.Label8.Height = 0.39375!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 2.263889!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label8.Text = "Pie- maksa"
        Me.Label8.Top = 0.0!
        Me.Label8.Width = 0.39375!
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
        Me.Label9.Height = 0.39375!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 2.263889!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label9.Text = "Sli- mības apm."
        Me.Label9.Top = 0.39375!
        Me.Label9.Width = 0.39375!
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
        Me.Label10.Height = 0.7875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 2.657639!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label10.Text = "Atva- ļinā- juma ap- maksa"
        Me.Label10.Top = 0.0!
        Me.Label10.Width = 0.39375!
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
        Me.Label11.Height = 0.39375!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 3.051389!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label11.Text = "Virsst. ap- maksa"
        Me.Label11.Top = 0.0!
        Me.Label11.Width = 0.39375!
        '
        'Label12
        '
        Me.Label12.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Height = 0.7875!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 4.822917!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label12.Text = "Darba ņēmēja un devēja VSAOI"
        Me.Label12.Top = 0.0!
        Me.Label12.Width = 0.4923611!
        '
        'Label13
        '
        Me.Label13.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Height = 0.39375!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 6.200695!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label13.Text = "Neapl.m. invalīd."
        Me.Label13.Top = 0.0!
        Me.Label13.Width = 0.39375!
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
        Me.Label14.Height = 0.39375!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 6.988194!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label14.Text = "ienāk., no kura ietur IIN"
        Me.Label14.Top = 0.0!
        Me.Label14.Width = 0.5902778!
        '
        'Label15
        '
        Me.Label15.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label15.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label15.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label15.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label15.Height = 0.7875!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 9.645833!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label15.Text = "Paraksts par saņemšanu"
        Me.Label15.Top = 0.0!
        Me.Label15.Width = 0.9840278!
        '
        'Label32
        '
        Me.Label32.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label32.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label32.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label32.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label32.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label32.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label32.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label32.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label32.Height = 0.39375!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 3.051389!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label32.Text = "Naktss. ap- maksa"
        Me.Label32.Top = 0.39375!
        Me.Label32.Width = 0.39375!
        '
        'Label33
        '
        Me.Label33.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Height = 0.39375!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 3.445139!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label33.Text = "Iemak- sas pens.f."
        Me.Label33.Top = 0.0!
        Me.Label33.Width = 0.39375!
        '
        'Label34
        '
        Me.Label34.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label34.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label34.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label34.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label34.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label34.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label34.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label34.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label34.Height = 0.39375!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 3.445139!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label34.Text = "Citi ienā- kumi"
        Me.Label34.Top = 0.39375!
        Me.Label34.Width = 0.39375!
        '
        'Label35
        '
        Me.Label35.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label35.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label35.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label35.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label35.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label35.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label35.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label35.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label35.Height = 0.7875!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 3.838889!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 0"
        Me.Label35.Text = "Ne- aplie- kamie ienā- kumi"
        Me.Label35.Top = 0.0!
        Me.Label35.Width = 0.3930556!
        '
        'Label36
        '
        Me.Label36.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label36.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label36.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label36.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label36.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label36.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label36.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label36.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label36.Height = 0.7875!
        Me.Label36.HyperLink = Nothing
        Me.Label36.Left = 4.231945!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 0"
        Me.Label36.Text = "BRUTO kopā"
        Me.Label36.Top = 0.0!
        Me.Label36.Width = 0.5909722!
        '
        'Label37
        '
        Me.Label37.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label37.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label37.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label37.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label37.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label37.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label37.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label37.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label37.Height = 0.39375!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 5.315278!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label37.Text = "Ne- apliek. minim."
        Me.Label37.Top = 0.0!
        Me.Label37.Width = 0.4916667!
        '
        'Label38
        '
        Me.Label38.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Height = 0.39375!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 5.315278!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label38.Text = "Neapl. min.par apgād."
        Me.Label38.Top = 0.39375!
        Me.Label38.Width = 0.4916667!
        '
        'Label39
        '
        Me.Label39.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label39.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label39.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label39.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label39.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label39.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label39.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label39.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label39.Height = 0.39375!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 5.806944!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label39.Text = "Neapl. m.polit.repr.p."
        Me.Label39.Top = 0.0!
        Me.Label39.Width = 0.39375!
        '
        'Label40
        '
        Me.Label40.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label40.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label40.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label40.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label40.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label40.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label40.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label40.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label40.Height = 0.39375!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 5.806944!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label40.Text = "Neapl. m.nac.pret.k.d."
        Me.Label40.Top = 0.39375!
        Me.Label40.Width = 0.39375!
        '
        'Label41
        '
        Me.Label41.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label41.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label41.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label41.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label41.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label41.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label41.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label41.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label41.Height = 0.39375!
        Me.Label41.HyperLink = Nothing
        Me.Label41.Left = 6.200695!
        Me.Label41.Name = "Label41"
        Me.Label41.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label41.Text = "Attaisn izdevu- mi"
        Me.Label41.Top = 0.39375!
        Me.Label41.Width = 0.39375!
        '
        'Label42
        '
        Me.Label42.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label42.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label42.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label42.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label42.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label42.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label42.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label42.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label42.Height = 0.7875!
        Me.Label42.HyperLink = Nothing
        Me.Label42.Left = 6.594444!
        Me.Label42.Name = "Label42"
        Me.Label42.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label42.Text = "Neapl. iemak. pensiju fondā"
        Me.Label42.Top = 0.0!
        Me.Label42.Width = 0.39375!
        '
        'Label43
        '
        Me.Label43.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label43.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label43.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label43.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label43.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label43.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label43.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label43.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label43.Height = 0.39375!
        Me.Label43.HyperLink = Nothing
        Me.Label43.Left = 6.988194!
        Me.Label43.Name = "Label43"
        Me.Label43.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label43.Text = "Iedzīv. ienāk. nodoklis"
        Me.Label43.Top = 0.39375!
        Me.Label43.Width = 0.5902778!
        '
        'Label44
        '
        Me.Label44.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label44.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label44.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label44.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label44.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label44.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label44.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label44.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label44.Height = 0.39375!
        Me.Label44.HyperLink = Nothing
        Me.Label44.Left = 7.578472!
        Me.Label44.Name = "Label44"
        Me.Label44.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label44.Text = "Iemak- sas pens.f."
        Me.Label44.Top = 0.0!
        Me.Label44.Width = 0.39375!
        '
        'Label45
        '
        Me.Label45.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label45.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label45.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label45.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label45.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label45.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label45.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label45.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label45.Height = 0.39375!
        Me.Label45.HyperLink = Nothing
        Me.Label45.Left = 7.578472!
        Me.Label45.Name = "Label45"
        Me.Label45.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label45.Text = "At- vilkumi"
        Me.Label45.Top = 0.39375!
        Me.Label45.Width = 0.39375!
        '
        'Label46
        '
        Me.Label46.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label46.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label46.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label46.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label46.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label46.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label46.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label46.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label46.Height = 0.7875!
        Me.Label46.HyperLink = Nothing
        Me.Label46.Left = 7.972222!
        Me.Label46.Name = "Label46"
        Me.Label46.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label46.Text = "Avanss"
        Me.Label46.Top = 0.0!
        Me.Label46.Width = 0.4923611!
        '
        'Label47
        '
        Me.Label47.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label47.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label47.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label47.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label47.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label47.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label47.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label47.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label47.Height = 0.7875!
        Me.Label47.HyperLink = Nothing
        Me.Label47.Left = 8.464583!
        Me.Label47.Name = "Label47"
        Me.Label47.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label47.Text = "IETURĒ- JUMI kopā"
        Me.Label47.Top = 0.0!
        Me.Label47.Width = 0.5902778!
        '
        'Label48
        '
        Me.Label48.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label48.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label48.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label48.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label48.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label48.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label48.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label48.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label48.Height = 0.7875!
        Me.Label48.HyperLink = Nothing
        Me.Label48.Left = 9.054861!
        Me.Label48.Name = "Label48"
        Me.Label48.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label48.Text = "IZMAKSA"
        Me.Label48.Top = 0.0!
        Me.Label48.Width = 0.5909722!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label3, Me.Line6, Me.Field3, Me.Label4, Me.Label5, Me.Field4})
        Me.PageFooter.Height = 0.1354167!
        Me.PageFooter.Name = "PageFooter"
        '
        'Label3
        '
        Me.Label3.Height = 0.1576389!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 6.299305!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; text-align: right; ddo-char-set: 186"
        Me.Label3.Text = "Label3"
        Me.Label3.Top = 0.0!
        Me.Label3.Width = 4.330555!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.0!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.0!
        Me.Line6.Width = 10.62986!
        Me.Line6.X1 = 0.0!
        Me.Line6.X2 = 10.62986!
        Me.Line6.Y1 = 0.0!
        Me.Line6.Y2 = 0.0!
        '
        'Field3
        '
        Me.Field3.Height = 0.1576389!
        Me.Field3.Left = 0.3152778!
        Me.Field3.Name = "Field3"
        Me.Field3.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Field3.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Field3.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Field3.Text = "Lpp."
        Me.Field3.Top = 0.0!
        Me.Field3.Width = 0.3145833!
        '
        'Label4
        '
        Me.Label4.Height = 0.1576389!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.0!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label4.Text = "Lpp."
        Me.Label4.Top = 0.0!
        Me.Label4.Width = 0.39375!
        '
        'Label5
        '
        Me.Label5.Height = 0.1576389!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.5902778!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label5.Text = ",kopā:"
        Me.Label5.Top = 0.0!
        Me.Label5.Width = 0.39375!
        '
        'Field4
        '
        Me.Field4.Height = 0.1576389!
        Me.Field4.Left = 0.9840278!
        Me.Field4.Name = "Field4"
        Me.Field4.Style = "font-family: Arial\000020Unicode\000020MS; font-size: 8.25pt; ddo-char-set: 186"
        Me.Field4.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Field4.Text = "Field4"
        Me.Field4.Top = 0.0!
        Me.Field4.Width = 0.1972222!
        '
        'aralgusaraksts
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69!
        Me.PageSettings.PaperWidth = 8.27!
        Me.PrintWidth = 10.66667!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'inherit'; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'Times New Roman'; font-style: italic; font-variant: inherit; font-weight: bol" &
            "d; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'inherit'; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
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
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBox67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
