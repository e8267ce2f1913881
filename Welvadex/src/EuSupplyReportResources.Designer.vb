<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EuSupplyReportResources
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EuSupplyReportResources))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label391 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label392 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label142 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label143 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label144 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label145 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label146 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label147 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label148 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label149 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label150 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label151 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label153 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label152 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label122 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label123 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label124 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label125 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label126 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label127 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label129 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label128 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Label377 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label378 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label379 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label380 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label381 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label382 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label383 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label384 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label385 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label386 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label387 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label390 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label389 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label391, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label392, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label142, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label143, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label144, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label145, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label146, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label147, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label148, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label149, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label150, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label151, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label153, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label152, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label122, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label123, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label124, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label125, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label126, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label127, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label129, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label128, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label377, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label378, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label379, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label380, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label381, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label382, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label383, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label384, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label385, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label386, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label387, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label390, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label389, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field2, Me.Field5, Me.Field6, Me.Field9})
        Me.Detail.Height = 0.1574803!
        Me.Detail.Name = "Detail"
        '
        'Field2
        '
        Me.Field2.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field2.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field2.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field2.CanShrink = True
        Me.Field2.DataField = "1"
        Me.Field2.Height = 0.1574803!
        Me.Field2.Left = 0!
        Me.Field2.Name = "Field2"
        Me.Field2.Style = "font-size: 10pt; text-align: center; ddo-char-set: 186"
        Me.Field2.Text = "1"
        Me.Field2.Top = 0!
        Me.Field2.Width = 0.6299213!
        '
        'Field5
        '
        Me.Field5.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field5.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field5.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field5.DataField = "2"
        Me.Field5.Height = 0.1574803!
        Me.Field5.Left = 0.6299213!
        Me.Field5.Name = "Field5"
        Me.Field5.Style = "font-size: 10pt; text-align: center; ddo-char-set: 186"
        Me.Field5.Text = "2"
        Me.Field5.Top = 0!
        Me.Field5.Width = 2.598425!
        '
        'Field6
        '
        Me.Field6.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field6.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field6.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field6.DataField = "4"
        Me.Field6.Height = 0.1574803!
        Me.Field6.Left = 6.062993!
        Me.Field6.Name = "Field6"
        Me.Field6.OutputFormat = resources.GetString("Field6.OutputFormat")
        Me.Field6.Style = "font-size: 10pt; text-align: center; ddo-char-set: 186"
        Me.Field6.Text = "4"
        Me.Field6.Top = 0!
        Me.Field6.Width = 1.023622!
        '
        'Field9
        '
        Me.Field9.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field9.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field9.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Field9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field9.DataField = "3"
        Me.Field9.Height = 0.1574803!
        Me.Field9.Left = 3.228347!
        Me.Field9.Name = "Field9"
        Me.Field9.OutputFormat = resources.GetString("Field9.OutputFormat")
        Me.Field9.Style = "font-size: 10pt; text-align: center; ddo-char-set: 186"
        Me.Field9.Text = "3"
        Me.Field9.Top = 0!
        Me.Field9.Width = 2.834646!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label26, Me.Label27, Me.Label28, Me.Label31})
        Me.PageHeader.Height = 0.1666667!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label26
        '
        Me.Label26.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label26.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label26.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label26.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label26.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label26.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label26.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label26.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label26.Height = 0.1574803!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 0!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-size: 9pt; text-align: center; ddo-char-set: 186"
        Me.Label26.Text = "1"
        Me.Label26.Top = 0!
        Me.Label26.Width = 0.6299213!
        '
        'Label27
        '
        Me.Label27.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label27.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label27.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label27.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label27.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Height = 0.1574803!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 0.6299213!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-size: 9pt; text-align: center; ddo-char-set: 186"
        Me.Label27.Text = "2"
        Me.Label27.Top = 0!
        Me.Label27.Width = 2.598425!
        '
        'Label28
        '
        Me.Label28.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label28.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label28.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label28.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label28.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Height = 0.1574803!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 6.062993!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-size: 9pt; text-align: center; ddo-char-set: 186"
        Me.Label28.Text = "4"
        Me.Label28.Top = 0!
        Me.Label28.Width = 1.023623!
        '
        'Label31
        '
        Me.Label31.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label31.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label31.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label31.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label31.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Height = 0.1574803!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 3.228347!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "font-size: 9pt; text-align: center; ddo-char-set: 186"
        Me.Label31.Text = "3"
        Me.Label31.Top = 0!
        Me.Label31.Width = 2.834646!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label391, Me.Label392, Me.Field3, Me.Field4})
        Me.PageFooter.Height = 0.1965278!
        Me.PageFooter.Name = "PageFooter"
        '
        'Label391
        '
        Me.Label391.Height = 0.1965278!
        Me.Label391.HyperLink = Nothing
        Me.Label391.Left = 2.519685!
        Me.Label391.Name = "Label391"
        Me.Label391.Style = "font-size: 8.25pt; ddo-char-set: 186"
        Me.Label391.Text = "Lapa"
        Me.Label391.Top = 0!
        Me.Label391.Width = 0.4916668!
        '
        'Label392
        '
        Me.Label392.Height = 0.1965278!
        Me.Label392.HyperLink = Nothing
        Me.Label392.Left = 3.287118!
        Me.Label392.Name = "Label392"
        Me.Label392.Style = "font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label392.Text = "no"
        Me.Label392.Top = 0!
        Me.Label392.Width = 0.2951389!
        '
        'Field3
        '
        Me.Field3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field3.Height = 0.1965278!
        Me.Field3.Left = 3.622047!
        Me.Field3.Name = "Field3"
        Me.Field3.Style = "font-size: 9pt; text-align: center; ddo-char-set: 186"
        Me.Field3.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Field3.Text = "Lpp."
        Me.Field3.Top = 0!
        Me.Field3.Width = 0.5511814!
        '
        'Field4
        '
        Me.Field4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field4.CanGrow = False
        Me.Field4.Height = 0.1965278!
        Me.Field4.Left = 2.913385!
        Me.Field4.Name = "Field4"
        Me.Field4.Style = "font-size: 9pt; text-align: center; ddo-char-set: 186"
        Me.Field4.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Field4.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Field4.Text = "Field4"
        Me.Field4.Top = 0!
        Me.Field4.Width = 0.314961!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label8, Me.Label12, Me.Label13, Me.Label10, Me.Label11, Me.Label16, Me.Label17, Me.Line1, Me.Label142, Me.Label143, Me.Label144, Me.Label145, Me.Label146, Me.Label147, Me.Label148, Me.Label149, Me.Label150, Me.Label151, Me.Label153, Me.Label152, Me.Label122, Me.Label123, Me.Label124, Me.Label125, Me.Label126, Me.Label127, Me.Label129, Me.Label128, Me.Label1, Me.Label19, Me.Label18, Me.Label4, Me.Line6, Me.Label5, Me.Label6, Me.Line7, Me.Label7, Me.Label3, Me.Label23})
        Me.ReportHeader.Height = 2.992126!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Label8
        '
        Me.Label8.Height = 0.1965278!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; ddo-char-set: 186"
        Me.Label8.Text = "Pārskats par preču piegādēm un sniegtajiem pakalpojumiem Eiropas Savienības teritorijā"
        Me.Label8.Top = 0.4724409!
        Me.Label8.Width = 7.086614!
        '
        'Label12
        '
        Me.Label12.Height = 0.1965278!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.236221!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "ddo-char-set: 186"
        Me.Label12.Text = "Apliekamās personas PVN reģistrācijas numurs"
        Me.Label12.Top = 1.259841!
        Me.Label12.Width = 3.070866!
        '
        'Label13
        '
        Me.Label13.Height = 0.1972222!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.2362205!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "ddo-char-set: 186"
        Me.Label13.Text = "Periods par"
        Me.Label13.Top = 0.8661417!
        Me.Label13.Width = 0.7874016!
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
        Me.Label10.Height = 0.1965278!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 4.768372E-07!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; ddo-char-set: 186"
        Me.Label10.Text = "2."
        Me.Label10.Top = 1.25994!
        Me.Label10.Width = 0.2362206!
        '
        'Label11
        '
        Me.Label11.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label11.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label11.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label11.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Height = 0.1972222!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "background-color: rgb(255,255,255); font-size: 9.75pt; font-weight: bold; text-align: center; ddo-char-set: 186"
        Me.Label11.Text = "1."
        Me.Label11.Top = 0.8661417!
        Me.Label11.Width = 0.2362206!
        '
        'Label16
        '
        Me.Label16.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label16.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label16.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label16.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label16.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label16.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label16.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label16.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label16.Height = 0.3937009!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label16.Text = "Valsts kods"
        Me.Label16.Top = 2.598425!
        Me.Label16.Width = 0.6299213!
        '
        'Label17
        '
        Me.Label17.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label17.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label17.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label17.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label17.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Height = 0.3937007!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 0.6299213!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label17.Text = "Darījuma partnera PVN reģistrācijas numurs"
        Me.Label17.Top = 2.598425!
        Me.Label17.Width = 2.598425!
        '
        'Line1
        '
        Me.Line1.Height = 4.923344E-05!
        Me.Line1.Left = 0!
        Me.Line1.LineColor = System.Drawing.Color.SaddleBrown
        Me.Line1.LineWeight = 5.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.7086122!
        Me.Line1.Width = 7.086615!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.086615!
        Me.Line1.Y1 = 0.7086122!
        Me.Line1.Y2 = 0.7086614!
        '
        'Label142
        '
        Me.Label142.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label142.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label142.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label142.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label142.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label142.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label142.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label142.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label142.Height = 0.1972222!
        Me.Label142.HyperLink = Nothing
        Me.Label142.Left = 6.811115!
        Me.Label142.Name = "Label142"
        Me.Label142.Style = "text-align: center; ddo-char-set: 186"
        Me.Label142.Text = "Label142"
        Me.Label142.Top = 1.260252!
        Me.Label142.Width = 0.2951389!
        '
        'Label143
        '
        Me.Label143.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label143.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label143.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label143.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label143.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label143.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label143.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label143.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label143.Height = 0.1972222!
        Me.Label143.HyperLink = Nothing
        Me.Label143.Left = 6.515609!
        Me.Label143.Name = "Label143"
        Me.Label143.Style = "text-align: center; ddo-char-set: 186"
        Me.Label143.Text = "Label143"
        Me.Label143.Top = 1.259842!
        Me.Label143.Width = 0.2958333!
        '
        'Label144
        '
        Me.Label144.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label144.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label144.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label144.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label144.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label144.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label144.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label144.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label144.Height = 0.1972222!
        Me.Label144.HyperLink = Nothing
        Me.Label144.Left = 6.220473!
        Me.Label144.Name = "Label144"
        Me.Label144.Style = "text-align: center; ddo-char-set: 186"
        Me.Label144.Text = "Label144"
        Me.Label144.Top = 1.259842!
        Me.Label144.Width = 0.2951389!
        '
        'Label145
        '
        Me.Label145.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label145.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label145.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label145.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label145.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label145.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label145.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label145.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label145.Height = 0.1972222!
        Me.Label145.HyperLink = Nothing
        Me.Label145.Left = 5.925334!
        Me.Label145.Name = "Label145"
        Me.Label145.Style = "text-align: center; ddo-char-set: 186"
        Me.Label145.Text = "Label145"
        Me.Label145.Top = 1.259842!
        Me.Label145.Width = 0.2951389!
        '
        'Label146
        '
        Me.Label146.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label146.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label146.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label146.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label146.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label146.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label146.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label146.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label146.Height = 0.1972222!
        Me.Label146.HyperLink = Nothing
        Me.Label146.Left = 5.630193!
        Me.Label146.Name = "Label146"
        Me.Label146.Style = "text-align: center; ddo-char-set: 186"
        Me.Label146.Text = "Label146"
        Me.Label146.Top = 1.259842!
        Me.Label146.Width = 0.2951389!
        '
        'Label147
        '
        Me.Label147.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label147.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label147.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label147.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label147.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label147.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label147.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label147.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label147.Height = 0.1972222!
        Me.Label147.HyperLink = Nothing
        Me.Label147.Left = 5.335055!
        Me.Label147.Name = "Label147"
        Me.Label147.Style = "text-align: center; ddo-char-set: 186"
        Me.Label147.Text = "Label147"
        Me.Label147.Top = 1.259842!
        Me.Label147.Width = 0.2951389!
        '
        'Label148
        '
        Me.Label148.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label148.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label148.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label148.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label148.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label148.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label148.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label148.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label148.Height = 0.1972222!
        Me.Label148.HyperLink = Nothing
        Me.Label148.Left = 5.039221!
        Me.Label148.Name = "Label148"
        Me.Label148.Style = "text-align: center; ddo-char-set: 186"
        Me.Label148.Text = "Label148"
        Me.Label148.Top = 1.259842!
        Me.Label148.Width = 0.2958333!
        '
        'Label149
        '
        Me.Label149.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label149.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label149.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label149.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label149.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label149.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label149.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label149.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label149.Height = 0.1972222!
        Me.Label149.HyperLink = Nothing
        Me.Label149.Left = 4.744084!
        Me.Label149.Name = "Label149"
        Me.Label149.Style = "text-align: center; ddo-char-set: 186"
        Me.Label149.Text = "Label149"
        Me.Label149.Top = 1.259842!
        Me.Label149.Width = 0.2951389!
        '
        'Label150
        '
        Me.Label150.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label150.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label150.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label150.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label150.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label150.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label150.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label150.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label150.Height = 0.1972222!
        Me.Label150.HyperLink = Nothing
        Me.Label150.Left = 4.448943!
        Me.Label150.Name = "Label150"
        Me.Label150.Style = "text-align: center; ddo-char-set: 186"
        Me.Label150.Text = "Label150"
        Me.Label150.Top = 1.259842!
        Me.Label150.Width = 0.2951389!
        '
        'Label151
        '
        Me.Label151.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label151.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label151.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label151.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label151.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label151.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label151.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label151.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label151.Height = 0.1972222!
        Me.Label151.HyperLink = Nothing
        Me.Label151.Left = 4.153804!
        Me.Label151.Name = "Label151"
        Me.Label151.Style = "text-align: center; ddo-char-set: 186"
        Me.Label151.Text = "Label151"
        Me.Label151.Top = 1.259842!
        Me.Label151.Width = 0.2951389!
        '
        'Label153
        '
        Me.Label153.Height = 0.1972222!
        Me.Label153.HyperLink = Nothing
        Me.Label153.Left = 3.562833!
        Me.Label153.Name = "Label153"
        Me.Label153.Style = "text-align: center"
        Me.Label153.Text = "LV"
        Me.Label153.Top = 1.259842!
        Me.Label153.Width = 0.2958333!
        '
        'Label152
        '
        Me.Label152.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label152.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label152.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label152.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label152.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label152.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label152.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label152.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label152.Height = 0.1972222!
        Me.Label152.HyperLink = Nothing
        Me.Label152.Left = 3.858665!
        Me.Label152.Name = "Label152"
        Me.Label152.Style = "text-align: center; ddo-char-set: 186"
        Me.Label152.Text = "Label152"
        Me.Label152.Top = 1.259842!
        Me.Label152.Width = 0.2951389!
        '
        'Label122
        '
        Me.Label122.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label122.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label122.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label122.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label122.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label122.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label122.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label122.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label122.Height = 0.1965278!
        Me.Label122.HyperLink = Nothing
        Me.Label122.Left = 4.429272!
        Me.Label122.Name = "Label122"
        Me.Label122.Style = "text-align: center; vertical-align: middle"
        Me.Label122.Text = "Label122"
        Me.Label122.Top = 0.8661417!
        Me.Label122.Width = 0.2951389!
        '
        'Label123
        '
        Me.Label123.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label123.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label123.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label123.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label123.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label123.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label123.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label123.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label123.Height = 0.1965278!
        Me.Label123.HyperLink = Nothing
        Me.Label123.Left = 4.72441!
        Me.Label123.Name = "Label123"
        Me.Label123.Style = "text-align: center; vertical-align: middle"
        Me.Label123.Text = "Label123"
        Me.Label123.Top = 0.8661417!
        Me.Label123.Width = 0.2951389!
        '
        'Label124
        '
        Me.Label124.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label124.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label124.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label124.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label124.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label124.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label124.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label124.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label124.Height = 0.1965278!
        Me.Label124.HyperLink = Nothing
        Me.Label124.Left = 5.019548!
        Me.Label124.Name = "Label124"
        Me.Label124.Style = "text-align: center; vertical-align: middle"
        Me.Label124.Text = "Label124"
        Me.Label124.Top = 0.8661417!
        Me.Label124.Width = 0.2951389!
        '
        'Label125
        '
        Me.Label125.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label125.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label125.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label125.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label125.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label125.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label125.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label125.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label125.Height = 0.1965278!
        Me.Label125.HyperLink = Nothing
        Me.Label125.Left = 5.314688!
        Me.Label125.Name = "Label125"
        Me.Label125.Style = "text-align: center; vertical-align: middle"
        Me.Label125.Text = "Label125"
        Me.Label125.Top = 0.8661417!
        Me.Label125.Width = 0.2951389!
        '
        'Label126
        '
        Me.Label126.Height = 0.1965278!
        Me.Label126.HyperLink = Nothing
        Me.Label126.Left = 5.609828!
        Me.Label126.Name = "Label126"
        Me.Label126.Style = "text-align: center; ddo-char-set: 186"
        Me.Label126.Text = "gada"
        Me.Label126.Top = 0.8661417!
        Me.Label126.Width = 0.39375!
        '
        'Label127
        '
        Me.Label127.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label127.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label127.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label127.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label127.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label127.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label127.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label127.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label127.Height = 0.1965278!
        Me.Label127.HyperLink = Nothing
        Me.Label127.Left = 6.003578!
        Me.Label127.Name = "Label127"
        Me.Label127.Style = "text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label127.Text = ""
        Me.Label127.Top = 0.8661417!
        Me.Label127.Width = 0.2951389!
        '
        'Label129
        '
        Me.Label129.Height = 0.1965278!
        Me.Label129.HyperLink = Nothing
        Me.Label129.Left = 6.59455!
        Me.Label129.Name = "Label129"
        Me.Label129.Style = "text-align: center; ddo-char-set: 186"
        Me.Label129.Text = "mēnesi"
        Me.Label129.Top = 0.8661417!
        Me.Label129.Width = 0.511887!
        '
        'Label128
        '
        Me.Label128.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label128.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label128.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label128.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label128.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label128.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label128.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label128.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label128.Height = 0.1965278!
        Me.Label128.HyperLink = Nothing
        Me.Label128.Left = 6.298716!
        Me.Label128.Name = "Label128"
        Me.Label128.Style = "text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label128.Text = ""
        Me.Label128.Top = 0.8661417!
        Me.Label128.Width = 0.2958333!
        '
        'Label1
        '
        Me.Label1.Height = 0.3150097!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 8.25pt; ddo-char-set: 186"
        Me.Label1.Text = "* Norādiet darījuma veidu, lietojot šādus kodus: S - trīsstūrveida darījumi, P - pakalpojumi, G - preces, C - preču piegāde saskaņā ar likuma 33.panta trešo daļu."
        Me.Label1.Top = 1.968504!
        Me.Label1.Width = 7.086615!
        '
        'Label19
        '
        Me.Label19.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label19.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label19.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label19.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label19.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Height = 0.3937007!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 6.062993!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label19.Text = "K*"
        Me.Label19.Top = 2.598425!
        Me.Label19.Width = 1.023622!
        '
        'Label18
        '
        Me.Label18.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label18.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label18.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label18.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label18.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Height = 0.3937007!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 3.228347!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label18.Text = "Preču piegādes vai pakalpojumu summa (latos)"
        Me.Label18.Top = 2.598425!
        Me.Label18.Width = 2.834646!
        '
        'Label4
        '
        Me.Label4.Height = 0.3150097!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 5.511811!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 6.75pt; text-align: right; ddo-char-set: 186"
        Me.Label4.Text = "3.pielikums MK 2009.gada 22.decembra noteikumiem Nr. 1640"
        Me.Label4.Top = 0!
        Me.Label4.Width = 1.574802!
        '
        'Line6
        '
        Me.Line6.Height = 0!
        Me.Line6.Left = 0!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.574803!
        Me.Line6.Width = 7.086615!
        Me.Line6.X1 = 0!
        Me.Line6.X2 = 7.086615!
        Me.Line6.Y1 = 1.574803!
        Me.Line6.Y2 = 1.574803!
        '
        'Label5
        '
        Me.Label5.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Height = 0.1965278!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; ddo-char-set: 186"
        Me.Label5.Text = "3."
        Me.Label5.Top = 1.653642!
        Me.Label5.Width = 0.2362206!
        '
        'Label6
        '
        Me.Label6.Height = 0.1965278!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.2362205!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "ddo-char-set: 186"
        Me.Label6.Text = "Apliekamās personas nosaukums vai vārds, uzvārds:"
        Me.Label6.Top = 1.653543!
        Me.Label6.Width = 3.622047!
        '
        'Line7
        '
        Me.Line7.Height = 0!
        Me.Line7.Left = 0!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 1.889764!
        Me.Line7.Width = 7.086611!
        Me.Line7.X1 = 0!
        Me.Line7.X2 = 7.086611!
        Me.Line7.Y1 = 1.889764!
        Me.Line7.Y2 = 1.889764!
        '
        'Label7
        '
        Me.Label7.Height = 0.1972222!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 3.622047!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: left"
        Me.Label7.Text = "Nosaukums"
        Me.Label7.Top = 1.653543!
        Me.Label7.Width = 3.464567!
        '
        'Label3
        '
        Me.Label3.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Height = 0.1965278!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; ddo-char-set: 186"
        Me.Label3.Text = "4."
        Me.Label3.Top = 2.362205!
        Me.Label3.Width = 0.2362206!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label377, Me.Label378, Me.Label379, Me.Label380, Me.Label381, Me.Label382, Me.Label383, Me.Label384, Me.Label385, Me.Label386, Me.Label387, Me.Label390, Me.Label389, Me.Label2, Me.TextBox3, Me.Line3, Me.Line4, Me.Line5, Me.Line2, Me.Label9, Me.Label14, Me.Label15, Me.Label20, Me.Label21, Me.Label22, Me.Label24, Me.Label25})
        Me.ReportFooter.Height = 1.49342!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Label377
        '
        Me.Label377.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label377.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label377.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label377.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label377.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label377.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label377.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label377.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label377.Height = 0.1965278!
        Me.Label377.HyperLink = Nothing
        Me.Label377.Left = 6.850493!
        Me.Label377.Name = "Label377"
        Me.Label377.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label377.Text = Nothing
        Me.Label377.Top = 0.3149607!
        Me.Label377.Width = 0.1972222!
        '
        'Label378
        '
        Me.Label378.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label378.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label378.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label378.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label378.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label378.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label378.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label378.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label378.Height = 0.1965278!
        Me.Label378.HyperLink = Nothing
        Me.Label378.Left = 6.653966!
        Me.Label378.Name = "Label378"
        Me.Label378.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label378.Text = Nothing
        Me.Label378.Top = 0.3149607!
        Me.Label378.Width = 0.1965278!
        '
        'Label379
        '
        Me.Label379.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label379.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label379.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label379.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label379.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label379.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label379.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label379.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label379.Height = 0.1965278!
        Me.Label379.HyperLink = Nothing
        Me.Label379.Left = 6.456742!
        Me.Label379.Name = "Label379"
        Me.Label379.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label379.Text = "0"
        Me.Label379.Top = 0.3149607!
        Me.Label379.Width = 0.1972222!
        '
        'Label380
        '
        Me.Label380.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label380.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label380.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label380.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label380.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label380.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label380.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label380.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label380.Height = 0.1965278!
        Me.Label380.HyperLink = Nothing
        Me.Label380.Left = 6.260214!
        Me.Label380.Name = "Label380"
        Me.Label380.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label380.Text = "2"
        Me.Label380.Top = 0.3149607!
        Me.Label380.Width = 0.1965278!
        '
        'Label381
        '
        Me.Label381.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label381.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label381.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label381.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label381.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label381.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label381.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label381.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label381.Height = 0.1965278!
        Me.Label381.HyperLink = Nothing
        Me.Label381.Left = 6.062993!
        Me.Label381.Name = "Label381"
        Me.Label381.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label381.Text = Nothing
        Me.Label381.Top = 0.3149607!
        Me.Label381.Width = 0.1972222!
        '
        'Label382
        '
        Me.Label382.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label382.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label382.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label382.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label382.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label382.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label382.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label382.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label382.Height = 0.1965278!
        Me.Label382.HyperLink = Nothing
        Me.Label382.Left = 5.866466!
        Me.Label382.Name = "Label382"
        Me.Label382.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label382.Text = Nothing
        Me.Label382.Top = 0.3149607!
        Me.Label382.Width = 0.1965278!
        '
        'Label383
        '
        Me.Label383.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label383.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label383.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label383.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label383.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label383.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label383.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label383.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label383.Height = 0.1965278!
        Me.Label383.HyperLink = Nothing
        Me.Label383.Left = 5.669243!
        Me.Label383.Name = "Label383"
        Me.Label383.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label383.Text = Nothing
        Me.Label383.Top = 0.3149607!
        Me.Label383.Width = 0.1972222!
        '
        'Label384
        '
        Me.Label384.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label384.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label384.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label384.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label384.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label384.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label384.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label384.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label384.Height = 0.1965278!
        Me.Label384.HyperLink = Nothing
        Me.Label384.Left = 5.472715!
        Me.Label384.Name = "Label384"
        Me.Label384.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label384.Text = Nothing
        Me.Label384.Top = 0.3149607!
        Me.Label384.Width = 0.1965278!
        '
        'Label385
        '
        Me.Label385.Height = 0.1972222!
        Me.Label385.HyperLink = Nothing
        Me.Label385.Left = 5.472715!
        Me.Label385.Name = "Label385"
        Me.Label385.Style = "font-size: 8.5pt; ddo-char-set: 186"
        Me.Label385.Text = "Diena"
        Me.Label385.Top = 0.5114768!
        Me.Label385.Width = 0.39375!
        '
        'Label386
        '
        Me.Label386.Height = 0.1972222!
        Me.Label386.HyperLink = Nothing
        Me.Label386.Left = 5.866466!
        Me.Label386.Name = "Label386"
        Me.Label386.Style = "font-size: 7pt; ddo-char-set: 186"
        Me.Label386.Text = "Mēnesis"
        Me.Label386.Top = 0.5114768!
        Me.Label386.Width = 0.39375!
        '
        'Label387
        '
        Me.Label387.Height = 0.1972222!
        Me.Label387.HyperLink = Nothing
        Me.Label387.Left = 6.260214!
        Me.Label387.Name = "Label387"
        Me.Label387.Style = "font-size: 8.5pt; ddo-char-set: 186"
        Me.Label387.Text = "Gads"
        Me.Label387.Top = 0.5114768!
        Me.Label387.Width = 0.7875!
        '
        'Label390
        '
        Me.Label390.Height = 0.1972222!
        Me.Label390.HyperLink = Nothing
        Me.Label390.Left = 4.094489!
        Me.Label390.Name = "Label390"
        Me.Label390.Style = "font-size: 8.5pt; text-align: center; ddo-char-set: 186"
        Me.Label390.Text = "Atbildīgās personas paraksts un tā atšifrējums"
        Me.Label390.Top = 1.279055!
        Me.Label390.Width = 3.051389!
        '
        'Label389
        '
        Me.Label389.Border.BottomColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label389.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label389.Border.LeftColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label389.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label389.Border.RightColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label389.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label389.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Label389.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label389.Height = 0.4916668!
        Me.Label389.HyperLink = Nothing
        Me.Label389.Left = 4.015749!
        Me.Label389.Name = "Label389"
        Me.Label389.Style = "font-size: 8.25pt; text-align: right; vertical-align: bottom; ddo-char-set: 186"
        Me.Label389.Text = "Label389"
        Me.Label389.Top = 0.7874016!
        Me.Label389.Width = 3.051389!
        '
        'Label2
        '
        Me.Label2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Height = 0.1574803!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.519685!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label2.Text = "Kopā:"
        Me.Label2.Top = 0!
        Me.Label2.Width = 0.7086618!
        '
        'TextBox3
        '
        Me.TextBox3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.DataField = "3"
        Me.TextBox3.Height = 0.1574803!
        Me.TextBox3.Left = 3.228347!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = resources.GetString("TextBox3.OutputFormat")
        Me.TextBox3.Style = "font-size: 9pt; text-align: center; ddo-char-set: 186"
        Me.TextBox3.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.TextBox3.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.TextBox3.Text = "3"
        Me.TextBox3.Top = 0!
        Me.TextBox3.Width = 2.834646!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.1574803!
        Me.Line3.Width = 7.086615!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 7.086615!
        Me.Line3.Y1 = 0.1574803!
        Me.Line3.Y2 = 0.1574803!
        '
        'Line4
        '
        Me.Line4.Height = 0.1574803!
        Me.Line4.Left = 0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0!
        Me.Line4.Width = 0!
        Me.Line4.X1 = 0!
        Me.Line4.X2 = 0!
        Me.Line4.Y1 = 0!
        Me.Line4.Y2 = 0.1574803!
        '
        'Line5
        '
        Me.Line5.Height = 0.1574803!
        Me.Line5.Left = 7.086615!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 2.980232E-08!
        Me.Line5.Width = 0!
        Me.Line5.X1 = 7.086615!
        Me.Line5.X2 = 7.086615!
        Me.Line5.Y1 = 0.1574803!
        Me.Line5.Y2 = 2.980232E-08!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0!
        Me.Line2.Width = 7.086615!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.086615!
        Me.Line2.Y1 = 0!
        Me.Line2.Y2 = 0!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9pt; ddo-char-set: 186"
        Me.Label9.Text = "Amats"
        Me.Label9.Top = 0.3937008!
        Me.Label9.Width = 1.0!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 9pt; ddo-char-set: 186"
        Me.Label14.Text = "Vārds"
        Me.Label14.Top = 0.7086615!
        Me.Label14.Width = 1.0!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-size: 9pt; ddo-char-set: 186"
        Me.Label15.Text = "Uzvārds"
        Me.Label15.Top = 0.944882!
        Me.Label15.Width = 1.0!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 0!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-size: 9pt; ddo-char-set: 186"
        Me.Label20.Text = "Tālruņa numurs"
        Me.Label20.Top = 1.181102!
        Me.Label20.Width = 1.338583!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.944882!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 9pt; ddo-char-set: 186"
        Me.Label21.Text = "Label21"
        Me.Label21.Top = 0.3937008!
        Me.Label21.Width = 2.992126!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0.9448819!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = ""
        Me.Label22.Text = "Label22"
        Me.Label22.Top = 0.7086615!
        Me.Label22.Width = 2.992126!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 6.377953!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 186"
        Me.Label23.Text = "PVN2"
        Me.Label23.Top = 0.3149607!
        Me.Label23.Width = 0.6850395!
        '
        'Label24
        '
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 0.9448819!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = ""
        Me.Label24.Text = "Label24"
        Me.Label24.Top = 0.944882!
        Me.Label24.Width = 2.992126!
        '
        'Label25
        '
        Me.Label25.Height = 0.2!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 1.181102!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = ""
        Me.Label25.Text = "Label25"
        Me.Label25.Top = 1.181102!
        Me.Label25.Width = 2.755906!
        '
        'EuSupplyReportResources
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69!
        Me.PageSettings.PaperWidth = 8.27!
        Me.PrintWidth = 7.537813!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'inherit'; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'Times New Roman'; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'inherit'; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label391, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label392, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label142, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label143, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label144, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label145, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label146, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label147, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label148, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label149, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label150, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label151, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label153, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label152, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label122, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label123, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label124, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label125, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label126, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label127, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label129, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label128, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label377, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label378, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label379, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label380, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label381, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label382, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label383, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label384, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label385, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label386, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label387, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label390, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label389, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents Field3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label391 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label392 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label142 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label143 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label144 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label145 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label146 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label147 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label148 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label149 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label150 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label151 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label153 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label152 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label122 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label123 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label124 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label125 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label126 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label127 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label129 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label128 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents Label377 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label378 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label379 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label380 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label381 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label382 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label383 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label384 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label385 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label386 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label387 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label390 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label389 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
