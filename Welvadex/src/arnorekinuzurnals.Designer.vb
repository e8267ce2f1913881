Partial Class arnorekinuzurnals
  Inherits GrapeCity.ActiveReports.SectionReport

  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub

  Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private Field9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
  Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
  Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
  Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
  Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
  Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
  Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label As GrapeCity.ActiveReports.SectionReportModel.Label

  Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arnorekinuzurnals))
    Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
    Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
    Me.Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
    Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
    CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.ColumnSpacing = 0!
    Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field1, Me.Field2, Me.Field5, Me.Field6, Me.Field7, Me.Field8, Me.Field9})
    Me.Detail.Height = 0.1666667!
    Me.Detail.Name = "Detail"
    '
    'Field1
    '
    Me.Field1.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Field1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Field1.CanShrink = True
    Me.Field1.DataField = "HronoID"
    Me.Field1.Height = 0.1576389!
    Me.Field1.Left = 0!
    Me.Field1.Name = "Field1"
    Me.Field1.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; ddo-char-set: 186"
    Me.Field1.Text = "HronoID"
    Me.Field1.Top = 0!
    Me.Field1.Width = 0.6298611!
    '
    'Field2
    '
    Me.Field2.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Field2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Field2.CanShrink = True
    Me.Field2.DataField = "Datums"
    Me.Field2.Height = 0.1576389!
    Me.Field2.Left = 0.573!
    Me.Field2.Name = "Field2"
    Me.Field2.OutputFormat = resources.GetString("Field2.OutputFormat")
    Me.Field2.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; text-align: center; ddo-char-set: 186"
    Me.Field2.Text = "Datums"
    Me.Field2.Top = 0!
    Me.Field2.Width = 0.7235278!
    '
    'Field5
    '
    Me.Field5.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Field5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Field5.DataField = "Klients"
    Me.Field5.Height = 0.1576389!
    Me.Field5.Left = 1.297!
    Me.Field5.Name = "Field5"
    Me.Field5.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; ddo-char-set: 186"
    Me.Field5.Text = "Klients"
    Me.Field5.Top = 0!
    Me.Field5.Width = 1.692!
    '
    'Field6
    '
    Me.Field6.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Field6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Field6.DataField = "Numurs"
    Me.Field6.Height = 0.1576389!
    Me.Field6.Left = 2.989!
    Me.Field6.Name = "Field6"
    Me.Field6.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; ddo-char-set: 186"
    Me.Field6.Text = "Numurs"
    Me.Field6.Top = 0!
    Me.Field6.Width = 0.9444444!
    '
    'Field7
    '
    Me.Field7.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Field7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Field7.DataField = "Pamatojums"
    Me.Field7.Height = 0.1576389!
    Me.Field7.Left = 3.933!
    Me.Field7.Name = "Field7"
    Me.Field7.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; ddo-char-set: 186"
    Me.Field7.Text = "Pamatojums"
    Me.Field7.Top = 0!
    Me.Field7.Width = 3.947001!
    '
    'Field8
    '
    Me.Field8.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Field8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Field8.DataField = "Ienemums"
    Me.Field8.Height = 0.1666667!
    Me.Field8.Left = 7.880001!
    Me.Field8.Name = "Field8"
    Me.Field8.OutputFormat = resources.GetString("Field8.OutputFormat")
    Me.Field8.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; text-align: right; ddo-char-set: 186"
    Me.Field8.Text = "Ienemums"
    Me.Field8.Top = 0!
    Me.Field8.Width = 1.5!
    '
    'Field9
    '
    Me.Field9.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Field9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Field9.DataField = "Izdevums"
    Me.Field9.Height = 0.1666667!
    Me.Field9.Left = 9.38!
    Me.Field9.Name = "Field9"
    Me.Field9.OutputFormat = resources.GetString("Field9.OutputFormat")
    Me.Field9.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; text-align: right; ddo-char-set: 186"
    Me.Field9.Text = "izdevums"
    Me.Field9.Top = 0!
    Me.Field9.Width = 1.25!
    '
    'ReportHeader
    '
    Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Label23, Me.Label24})
    Me.ReportHeader.Height = 0.875!
    Me.ReportHeader.Name = "ReportHeader"
    '
    'Label18
    '
    Me.Label18.Height = 0.1576389!
    Me.Label18.HyperLink = Nothing
    Me.Label18.Left = 0!
    Me.Label18.Name = "Label18"
    Me.Label18.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; ddo-char-set: 186"
    Me.Label18.Text = "Firmas, organizācijas nosaukums:"
    Me.Label18.Top = 0!
    Me.Label18.Width = 2.067!
    '
    'Label19
    '
    Me.Label19.Height = 0.1576389!
    Me.Label19.HyperLink = Nothing
    Me.Label19.Left = 0!
    Me.Label19.Name = "Label19"
    Me.Label19.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; ddo-char-set: 186"
    Me.Label19.Text = "Reģistrācijas nr."
    Me.Label19.Top = 0.1576389!
    Me.Label19.Width = 1.889583!
    '
    'Label20
    '
    Me.Label20.Height = 0.1576389!
    Me.Label20.HyperLink = Nothing
    Me.Label20.Left = 1.994!
    Me.Label20.Name = "Label20"
    Me.Label20.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; ddo-char-set: 186"
    Me.Label20.Text = "Label20"
    Me.Label20.Top = 0!
    Me.Label20.Width = 4.803472!
    '
    'Label21
    '
    Me.Label21.Height = 0.1576389!
    Me.Label21.HyperLink = Nothing
    Me.Label21.Left = 1.994!
    Me.Label21.Name = "Label21"
    Me.Label21.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; ddo-char-set: 186"
    Me.Label21.Text = "Label21"
    Me.Label21.Top = 0.158!
    Me.Label21.Width = 4.803472!
    '
    'Label23
    '
    Me.Label23.Height = 0.2361111!
    Me.Label23.HyperLink = Nothing
    Me.Label23.Left = 0.798!
    Me.Label23.Name = "Label23"
    Me.Label23.Style = "font-family: Microsoft Sans Serif; font-size: 12pt; font-weight: bold; text-align: center; ddo-char-set: 186"
    Me.Label23.Text = "Norēķinu žurnāls"
    Me.Label23.Top = 0.315!
    Me.Label23.Width = 9.054861!
    '
    'Label24
    '
    Me.Label24.Height = 0.2368056!
    Me.Label24.HyperLink = Nothing
    Me.Label24.Left = 0!
    Me.Label24.Name = "Label24"
    Me.Label24.Style = "font-family: Microsoft Sans Serif; font-size: 9.75pt; text-align: center; ddo-char-set: 186"
    Me.Label24.Text = "Label24"
    Me.Label24.Top = 0.604!
    Me.Label24.Width = 10.62986!
    '
    'ReportFooter
    '
    Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label, Me.Label4, Me.Label5, Me.Line7, Me.Label11, Me.Label12})
    Me.ReportFooter.Height = 0.5729167!
    Me.ReportFooter.Name = "ReportFooter"
    '
    'Label
    '
    Me.Label.Height = 0.2362205!
    Me.Label.HyperLink = Nothing
    Me.Label.Left = 0!
    Me.Label.Name = "Label"
    Me.Label.Style = "font-family: Microsoft Sans Serif; font-size: 9.75pt; ddo-char-set: 186"
    Me.Label.Text = "Grāmatvedis: ______________"
    Me.Label.Top = 0.08333334!
    Me.Label.Width = 3.149606!
    '
    'Label4
    '
    Me.Label4.Height = 0.2!
    Me.Label4.HyperLink = Nothing
    Me.Label4.Left = 6.438!
    Me.Label4.Name = "Label4"
    Me.Label4.Style = "font-family: Microsoft Sans Serif; font-size: 9.75pt"
    Me.Label4.Text = "Sākuma atlikums:"
    Me.Label4.Top = 0.12!
    Me.Label4.Width = 1.609!
    '
    'Label5
    '
    Me.Label5.Height = 0.2!
    Me.Label5.HyperLink = Nothing
    Me.Label5.Left = 7.651!
    Me.Label5.Name = "Label5"
    Me.Label5.Style = "font-family: Microsoft Sans Serif; font-size: 9.75pt; text-align: right"
    Me.Label5.Text = "Label5"
    Me.Label5.Top = 0.12!
    Me.Label5.Width = 1.25!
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
    'Label11
    '
    Me.Label11.Height = 0.2!
    Me.Label11.HyperLink = Nothing
    Me.Label11.Left = 6.438!
    Me.Label11.Name = "Label11"
    Me.Label11.Style = "font-family: Microsoft Sans Serif; font-size: 9.75pt"
    Me.Label11.Text = "Beigu atlikums"
    Me.Label11.Top = 0.32!
    Me.Label11.Width = 1.609!
    '
    'Label12
    '
    Me.Label12.Height = 0.2!
    Me.Label12.HyperLink = Nothing
    Me.Label12.Left = 7.651!
    Me.Label12.Name = "Label12"
    Me.Label12.Style = "font-family: Microsoft Sans Serif; font-size: 9.75pt; text-align: right"
    Me.Label12.Text = "Label12"
    Me.Label12.Top = 0.32!
    Me.Label12.Width = 1.25!
    '
    'PageHeader
    '
    Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label9, Me.Label10, Me.Label8, Me.Label7, Me.Label6})
    Me.PageHeader.Height = 0.21875!
    Me.PageHeader.Name = "PageHeader"
    '
    'Label1
    '
    Me.Label1.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label1.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label1.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label1.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label1.Height = 0.219!
    Me.Label1.HyperLink = Nothing
    Me.Label1.Left = 0!
    Me.Label1.Name = "Label1"
    Me.Label1.Style = "background-color: #FFFFFF; font-family: Microsoft Sans Serif; font-size: 9pt; text-align: center; ddo-char-set: 186"
    Me.Label1.Text = "Kārtas nr."
    Me.Label1.Top = 0!
    Me.Label1.Width = 0.6298611!
    '
    'Label2
    '
    Me.Label2.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label2.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label2.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label2.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label2.Height = 0.219!
    Me.Label2.HyperLink = Nothing
    Me.Label2.Left = 0.6298611!
    Me.Label2.Name = "Label2"
    Me.Label2.Style = "background-color: #FFFFFF; font-family: Microsoft Sans Serif; font-size: 9pt; text-align: center; ddo-char-set: 186"
    Me.Label2.Text = "D.datums"
    Me.Label2.Top = 0!
    Me.Label2.Width = 0.6298611!
    '
    'Label9
    '
    Me.Label9.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label9.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label9.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label9.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label9.Height = 0.219!
    Me.Label9.HyperLink = Nothing
    Me.Label9.Left = 7.880001!
    Me.Label9.Name = "Label9"
    Me.Label9.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; text-align: center; ddo-char-set: 186"
    Me.Label9.Text = "Ieņēmums, Ls"
    Me.Label9.Top = 0!
    Me.Label9.Width = 1.5!
    '
    'Label10
    '
    Me.Label10.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label10.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label10.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label10.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label10.Height = 0.219!
    Me.Label10.HyperLink = Nothing
    Me.Label10.Left = 9.38!
    Me.Label10.Name = "Label10"
    Me.Label10.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; text-align: center; ddo-char-set: 186"
    Me.Label10.Text = "Izdevums, Ls"
    Me.Label10.Top = 0!
    Me.Label10.Width = 1.25!
    '
    'Label8
    '
    Me.Label8.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label8.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label8.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label8.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label8.Height = 0.219!
    Me.Label8.HyperLink = Nothing
    Me.Label8.Left = 3.933!
    Me.Label8.Name = "Label8"
    Me.Label8.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; text-align: center; ddo-char-set: 186"
    Me.Label8.Text = "Pamatojums"
    Me.Label8.Top = 0!
    Me.Label8.Width = 3.946944!
    '
    'Label7
    '
    Me.Label7.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label7.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label7.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label7.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label7.Height = 0.219!
    Me.Label7.HyperLink = Nothing
    Me.Label7.Left = 2.989!
    Me.Label7.Name = "Label7"
    Me.Label7.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; text-align: center; ddo-char-set: 186"
    Me.Label7.Text = "Sērija, numurs"
    Me.Label7.Top = 0!
    Me.Label7.Width = 0.9444444!
    '
    'Label6
    '
    Me.Label6.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label6.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label6.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label6.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
    Me.Label6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    Me.Label6.Height = 0.219!
    Me.Label6.HyperLink = Nothing
    Me.Label6.Left = 1.259722!
    Me.Label6.Name = "Label6"
    Me.Label6.Style = "font-family: Microsoft Sans Serif; font-size: 9pt; text-align: center; ddo-char-set: 186"
    Me.Label6.Text = "Klients"
    Me.Label6.Top = 0!
    Me.Label6.Width = 1.729278!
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
    Me.Label3.Style = "font-family: Microsoft Sans Serif; font-size: 6.75pt; text-align: right; ddo-char-set: 186"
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
    Me.ReportInfo1.Style = "font-family: Microsoft Sans Serif; font-size: 6.75pt; ddo-char-set: 186"
    Me.ReportInfo1.Top = 0!
    Me.ReportInfo1.Width = 1.417323!
    '
    'arnorekinuzurnals
    '
    Me.MasterReport = False
    Me.PageSettings.Margins.Bottom = 0.5!
    Me.PageSettings.Margins.Left = 0.5!
    Me.PageSettings.Margins.Right = 0.5!
    Me.PageSettings.Margins.Top = 0.75!
    Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 10.67708!
    Me.Sections.Add(Me.ReportHeader)
    Me.Sections.Add(Me.PageHeader)
    Me.Sections.Add(Me.Detail)
    Me.Sections.Add(Me.PageFooter)
    Me.Sections.Add(Me.ReportFooter)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 186", "Normal"))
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
    CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
  End Sub
End Class
