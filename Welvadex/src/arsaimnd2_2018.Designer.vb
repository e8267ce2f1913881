Partial Public Class arsaimnd2_2018
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label64 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label54 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label55 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label56 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label57 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label58 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label59 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label60 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label61 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label62 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label63 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label53 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label67 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label68 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label69 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label70 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label71 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Active Reports Designer
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arsaimnd2_2018))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label64 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label54 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label55 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label56 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label57 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label58 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label59 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label60 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label61 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label62 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label63 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label53 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.Label67 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label68 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label69 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label70 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label71 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox11, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox, Me.TextBox15, Me.TextBox16, Me.TextBox17})
        Me.Detail.Height = 0.3149607!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'TextBox11
        '
        Me.TextBox11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.CanGrow = False
        Me.TextBox11.DataField = "24"
        Me.TextBox11.Height = 0.3149606!
        Me.TextBox11.Left = 9.212599!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.OutputFormat = resources.GetString("TextBox11.OutputFormat")
        Me.TextBox11.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 0"
        Me.TextBox11.Text = "24"
        Me.TextBox11.Top = 0!
        Me.TextBox11.Width = 0.7874012!
        '
        'TextBox1
        '
        Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.CanGrow = False
        Me.TextBox1.DataField = "14"
        Me.TextBox1.Height = 0.3149606!
        Me.TextBox1.Left = 0.7086615!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
        Me.TextBox1.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox1.Text = "14"
        Me.TextBox1.Top = 0!
        Me.TextBox1.Width = 0.7874016!
        '
        'TextBox2
        '
        Me.TextBox2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.CanGrow = False
        Me.TextBox2.DataField = "15"
        Me.TextBox2.Height = 0.3149606!
        Me.TextBox2.Left = 1.496063!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = resources.GetString("TextBox2.OutputFormat")
        Me.TextBox2.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox2.Text = "15"
        Me.TextBox2.Top = 0!
        Me.TextBox2.Width = 0.7086614!
        '
        'TextBox3
        '
        Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.CanGrow = False
        Me.TextBox3.DataField = "16"
        Me.TextBox3.Height = 0.3149606!
        Me.TextBox3.Left = 2.204725!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = resources.GetString("TextBox3.OutputFormat")
        Me.TextBox3.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox3.Text = "16"
        Me.TextBox3.Top = 0!
        Me.TextBox3.Width = 0.7086614!
        '
        'TextBox4
        '
        Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.CanGrow = False
        Me.TextBox4.DataField = "17"
        Me.TextBox4.Height = 0.3149606!
        Me.TextBox4.Left = 2.913386!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = resources.GetString("TextBox4.OutputFormat")
        Me.TextBox4.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox4.Text = "17"
        Me.TextBox4.Top = 0!
        Me.TextBox4.Width = 0.7874015!
        '
        'TextBox5
        '
        Me.TextBox5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.CanGrow = False
        Me.TextBox5.DataField = "18"
        Me.TextBox5.Height = 0.3149606!
        Me.TextBox5.Left = 3.700788!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = resources.GetString("TextBox5.OutputFormat")
        Me.TextBox5.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox5.Text = "18"
        Me.TextBox5.Top = 0!
        Me.TextBox5.Width = 0.7874018!
        '
        'TextBox6
        '
        Me.TextBox6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.CanGrow = False
        Me.TextBox6.DataField = "19"
        Me.TextBox6.Height = 0.3149606!
        Me.TextBox6.Left = 4.488189!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.OutputFormat = resources.GetString("TextBox6.OutputFormat")
        Me.TextBox6.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox6.Text = "19"
        Me.TextBox6.Top = 0!
        Me.TextBox6.Width = 0.5511813!
        '
        'TextBox7
        '
        Me.TextBox7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.CanGrow = False
        Me.TextBox7.DataField = "20"
        Me.TextBox7.Height = 0.3149606!
        Me.TextBox7.Left = 5.590551!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.OutputFormat = resources.GetString("TextBox7.OutputFormat")
        Me.TextBox7.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox7.Text = "20"
        Me.TextBox7.Top = 0!
        Me.TextBox7.Width = 0.5511813!
        '
        'TextBox8
        '
        Me.TextBox8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.CanGrow = False
        Me.TextBox8.DataField = "21"
        Me.TextBox8.Height = 0.3149606!
        Me.TextBox8.Left = 6.692914!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.OutputFormat = resources.GetString("TextBox8.OutputFormat")
        Me.TextBox8.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox8.Text = "21"
        Me.TextBox8.Top = 0!
        Me.TextBox8.Width = 0.5511808!
        '
        'TextBox9
        '
        Me.TextBox9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.CanGrow = False
        Me.TextBox9.DataField = "22"
        Me.TextBox9.Height = 0.3149606!
        Me.TextBox9.Left = 7.795276!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.OutputFormat = resources.GetString("TextBox9.OutputFormat")
        Me.TextBox9.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox9.Text = "22"
        Me.TextBox9.Top = 0!
        Me.TextBox9.Width = 0.7086616!
        '
        'TextBox10
        '
        Me.TextBox10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.CanGrow = False
        Me.TextBox10.DataField = "23"
        Me.TextBox10.Height = 0.3149606!
        Me.TextBox10.Left = 8.503938!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.OutputFormat = resources.GetString("TextBox10.OutputFormat")
        Me.TextBox10.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox10.Text = "23"
        Me.TextBox10.Top = 0!
        Me.TextBox10.Width = 0.7086611!
        '
        'TextBox
        '
        Me.TextBox.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox.CanGrow = False
        Me.TextBox.DataField = "13"
        Me.TextBox.Height = 0.3149606!
        Me.TextBox.Left = 0!
        Me.TextBox.Name = "TextBox"
        Me.TextBox.OutputFormat = resources.GetString("TextBox.OutputFormat")
        Me.TextBox.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox.Text = "13"
        Me.TextBox.Top = 0!
        Me.TextBox.Width = 0.7086615!
        '
        'ReportHeader
        '
        Me.ReportHeader.CanShrink = True
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label17, Me.Label34, Me.Label27, Me.Label39, Me.Label29, Me.Label30, Me.Label31, Me.Label32, Me.Label33, Me.Label35, Me.Label36, Me.Label37, Me.Label38, Me.Label28, Me.Label40, Me.Label67, Me.Label68, Me.Label1, Me.Label2, Me.Label4, Me.Label5})
        Me.ReportHeader.Height = 2.385417!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Label17
        '
        Me.Label17.Height = 0.8661418!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 6.062993!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 8.25pt; text-align: right; vertical-align: middle; ddo-char-set: 186"
        Me.Label17.Text = ""
        Me.Label17.Top = 0!
        Me.Label17.Width = 3.937008!
        '
        'Label34
        '
        Me.Label34.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label34.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label34.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label34.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label34.Height = 0.2362202!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 4.488189!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label34.Text = "Izdevumi, "
        Me.Label34.Top = 1.338583!
        Me.Label34.Width = 5.511811!
        '
        'Label27
        '
        Me.Label27.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Height = 0.2362202!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 0!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label27.Text = "Ieņēmumi, "
        Me.Label27.Top = 1.338583!
        Me.Label27.Width = 4.488189!
        '
        'Label39
        '
        Me.Label39.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label39.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label39.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label39.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label39.Height = 0.7874008!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 8.503938!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 6.75pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label39.Text = "izdevumi, kas nav attiecināmi uz ienākuma nod. aprēķināšanu"
        Me.Label39.Top = 1.574803!
        Me.Label39.Width = 0.7086601!
        '
        'Label29
        '
        Me.Label29.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label29.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label29.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label29.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label29.Height = 0.7874008!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 0.7086615!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label29.Text = "ieņēmumi no citiem saimnieciskās darbības veidiem"
        Me.Label29.Top = 1.574803!
        Me.Label29.Width = 0.7874017!
        '
        'Label30
        '
        Me.Label30.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label30.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label30.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label30.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label30.Height = 0.7874008!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 1.496063!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label30.Text = "neaplieka- mās subsīdijas"
        Me.Label30.Top = 1.574803!
        Me.Label30.Width = 0.7086613!
        '
        'Label31
        '
        Me.Label31.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Height = 0.7874008!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 2.204725!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label31.Text = "citi neaplie- kamie ienākumi"
        Me.Label31.Top = 1.574803!
        Me.Label31.Width = 0.7086611!
        '
        'Label32
        '
        Me.Label32.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label32.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label32.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label32.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label32.Height = 0.7874008!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 2.913386!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label32.Text = "ieņēmumi, kas nav attiecināmi uz ienāk. nod. aprēķināšanu"
        Me.Label32.Top = 1.574803!
        Me.Label32.Width = 0.7874012!
        '
        'Label33
        '
        Me.Label33.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Height = 0.7874008!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 3.700788!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; fo" &
    "nt-weight: normal; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label33.Text = "kopā (13.-17.aile)"
        Me.Label33.Top = 1.574803!
        Me.Label33.Width = 0.7874017!
        '
        'Label35
        '
        Me.Label35.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label35.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label35.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label35.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label35.Height = 0.4724411!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 4.488189!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label35.Text = "izdevumi, kas saistīti ar lauksaim- niecisko ražošanu"
        Me.Label35.Top = 1.574803!
        Me.Label35.Width = 1.102362!
        '
        'Label36
        '
        Me.Label36.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label36.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label36.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label36.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label36.Height = 0.4724411!
        Me.Label36.HyperLink = Nothing
        Me.Label36.Left = 5.590551!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label36.Text = "izdevumi, kas saistīti ar citiem saimn. darbības veidiem"
        Me.Label36.Top = 1.574803!
        Me.Label36.Width = 1.102363!
        '
        'Label37
        '
        Me.Label37.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label37.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label37.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label37.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label37.Height = 0.4724411!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 6.692914!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label37.Text = "proporcionāli sadalāmie izdevumi"
        Me.Label37.Top = 1.574803!
        Me.Label37.Width = 1.102362!
        '
        'Label38
        '
        Me.Label38.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Height = 0.7874008!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 7.795276!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 6.75pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label38.Text = "ar saimniecisko darbību nesaistītās izmaksas"
        Me.Label38.Top = 1.574803!
        Me.Label38.Width = 0.7086625!
        '
        'Label28
        '
        Me.Label28.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Height = 0.7874008!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 0!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; te" &
    "xt-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label28.Text = "ieņēmumi no lauksaim- nieciskās ražošanas"
        Me.Label28.Top = 1.574803!
        Me.Label28.Width = 0.7086615!
        '
        'Label40
        '
        Me.Label40.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label40.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label40.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label40.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label40.Height = 0.7874008!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 9.212599!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "background-color: White; font-family: Microsoft Sans Serif; font-size: 8.25pt; fo" &
    "nt-weight: normal; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Me.Label40.Text = "kopā (19.-23.aile)"
        Me.Label40.Top = 1.574803!
        Me.Label40.Width = 0.7874012!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.40625!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label64, Me.Label54, Me.Label55, Me.Label56, Me.Label57, Me.Label58, Me.Label59, Me.Label60, Me.Label61, Me.Label62, Me.Label63, Me.Label53, Me.Label69, Me.Label70, Me.Label71})
        Me.PageHeader.Height = 0.1456693!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label64
        '
        Me.Label64.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label64.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label64.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label64.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label64.Height = 0.1574803!
        Me.Label64.HyperLink = Nothing
        Me.Label64.Left = 9.2126!
        Me.Label64.Name = "Label64"
        Me.Label64.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label64.Text = "24"
        Me.Label64.Top = 0!
        Me.Label64.Width = 0.7874027!
        '
        'Label54
        '
        Me.Label54.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label54.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label54.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label54.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label54.Height = 0.1574803!
        Me.Label54.HyperLink = Nothing
        Me.Label54.Left = 0.7086615!
        Me.Label54.Name = "Label54"
        Me.Label54.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label54.Text = "14"
        Me.Label54.Top = 0!
        Me.Label54.Width = 0.7874016!
        '
        'Label55
        '
        Me.Label55.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label55.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label55.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label55.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label55.Height = 0.1574803!
        Me.Label55.HyperLink = Nothing
        Me.Label55.Left = 1.496063!
        Me.Label55.Name = "Label55"
        Me.Label55.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label55.Text = "15"
        Me.Label55.Top = 0!
        Me.Label55.Width = 0.7086614!
        '
        'Label56
        '
        Me.Label56.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label56.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label56.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label56.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label56.Height = 0.1574803!
        Me.Label56.HyperLink = Nothing
        Me.Label56.Left = 2.204725!
        Me.Label56.Name = "Label56"
        Me.Label56.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label56.Text = "16"
        Me.Label56.Top = 0!
        Me.Label56.Width = 0.7086632!
        '
        'Label57
        '
        Me.Label57.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label57.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label57.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label57.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label57.Height = 0.1574803!
        Me.Label57.HyperLink = Nothing
        Me.Label57.Left = 2.913386!
        Me.Label57.Name = "Label57"
        Me.Label57.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label57.Text = "17"
        Me.Label57.Top = 0!
        Me.Label57.Width = 0.7874014!
        '
        'Label58
        '
        Me.Label58.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label58.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label58.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label58.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label58.Height = 0.1574803!
        Me.Label58.HyperLink = Nothing
        Me.Label58.Left = 3.700788!
        Me.Label58.Name = "Label58"
        Me.Label58.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label58.Text = "18"
        Me.Label58.Top = 0!
        Me.Label58.Width = 0.7874017!
        '
        'Label59
        '
        Me.Label59.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label59.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label59.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label59.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label59.Height = 0.1574803!
        Me.Label59.HyperLink = Nothing
        Me.Label59.Left = 4.488189!
        Me.Label59.Name = "Label59"
        Me.Label59.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label59.Text = "19"
        Me.Label59.Top = 0!
        Me.Label59.Width = 0.5511813!
        '
        'Label60
        '
        Me.Label60.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label60.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label60.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label60.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label60.Height = 0.1574803!
        Me.Label60.HyperLink = Nothing
        Me.Label60.Left = 5.590551!
        Me.Label60.Name = "Label60"
        Me.Label60.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label60.Text = "20"
        Me.Label60.Top = 0!
        Me.Label60.Width = 0.5511811!
        '
        'Label61
        '
        Me.Label61.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label61.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label61.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label61.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label61.Height = 0.1574803!
        Me.Label61.HyperLink = Nothing
        Me.Label61.Left = 6.692914!
        Me.Label61.Name = "Label61"
        Me.Label61.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label61.Text = "21"
        Me.Label61.Top = 0!
        Me.Label61.Width = 0.5511808!
        '
        'Label62
        '
        Me.Label62.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label62.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label62.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label62.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label62.Height = 0.1574803!
        Me.Label62.HyperLink = Nothing
        Me.Label62.Left = 7.795276!
        Me.Label62.Name = "Label62"
        Me.Label62.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label62.Text = "22"
        Me.Label62.Top = 0!
        Me.Label62.Width = 0.708662!
        '
        'Label63
        '
        Me.Label63.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label63.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label63.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label63.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label63.Height = 0.1574803!
        Me.Label63.HyperLink = Nothing
        Me.Label63.Left = 8.503938!
        Me.Label63.Name = "Label63"
        Me.Label63.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label63.Text = "23"
        Me.Label63.Top = 0!
        Me.Label63.Width = 0.708662!
        '
        'Label53
        '
        Me.Label53.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label53.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label53.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label53.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label53.Height = 0.1574803!
        Me.Label53.HyperLink = Nothing
        Me.Label53.Left = 0!
        Me.Label53.Name = "Label53"
        Me.Label53.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label53.Text = "13"
        Me.Label53.Top = 0!
        Me.Label53.Width = 0.7086615!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label3, Me.Line6, Me.ReportInfo1})
        Me.PageFooter.Height = 0.3125!
        Me.PageFooter.Name = "PageFooter"
        '
        'Label3
        '
        Me.Label3.Height = 0.1576389!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 5.669291!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 6.75pt; text-align: right; vertical-align: middle; ddo-char-set: 186"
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
        Me.Line6.Width = 10.0!
        Me.Line6.X1 = 0!
        Me.Line6.X2 = 10.0!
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
        'Label67
        '
        Me.Label67.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label67.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label67.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label67.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label67.Height = 0.3153545!
        Me.Label67.HyperLink = Nothing
        Me.Label67.Left = 6.692914!
        Me.Label67.Name = "Label67"
        Me.Label67.Style = "background-color: White; font-size: 7pt; text-align: center; vertical-align: mid" &
    "dle; ddo-char-set: 186"
        Me.Label67.Text = "iekļaujami pilnā apmērā"
        Me.Label67.Top = 2.04685!
        Me.Label67.Width = 0.5511808!
        '
        'Label68
        '
        Me.Label68.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label68.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label68.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label68.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label68.Height = 0.3153545!
        Me.Label68.HyperLink = Nothing
        Me.Label68.Left = 7.244095!
        Me.Label68.Name = "Label68"
        Me.Label68.Style = "background-color: White; font-size: 7pt; text-align: center; vertical-align: mid" &
    "dle; ddo-char-set: 186"
        Me.Label68.Text = "iekļaujami ierobežotā apmērā"
        Me.Label68.Top = 2.04685!
        Me.Label68.Width = 0.5511856!
        '
        'Label1
        '
        Me.Label1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Height = 0.3153545!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.590551!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 7pt; text-align: center; vertical-align: mid" &
    "dle; ddo-char-set: 186"
        Me.Label1.Text = "iekļaujami pilnā apmērā"
        Me.Label1.Top = 2.047244!
        Me.Label1.Width = 0.5511808!
        '
        'Label2
        '
        Me.Label2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Height = 0.3153545!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 6.141735!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 7pt; text-align: center; vertical-align: mid" &
    "dle; ddo-char-set: 186"
        Me.Label2.Text = "iekļaujami ierobežotā apmērā"
        Me.Label2.Top = 2.047244!
        Me.Label2.Width = 0.5511856!
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.3153545!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.488189!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "background-color: White; font-size: 7pt; text-align: center; vertical-align: mid" &
    "dle; ddo-char-set: 186"
        Me.Label4.Text = "iekļaujami pilnā apmērā"
        Me.Label4.Top = 2.04685!
        Me.Label4.Width = 0.5511808!
        '
        'Label5
        '
        Me.Label5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Height = 0.3153545!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 5.039373!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "background-color: White; font-size: 7pt; text-align: center; vertical-align: mid" &
    "dle; ddo-char-set: 186"
        Me.Label5.Text = "iekļaujami ierobežotā apmērā"
        Me.Label5.Top = 2.04685!
        Me.Label5.Width = 0.5511856!
        '
        'Label69
        '
        Me.Label69.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label69.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label69.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label69.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label69.Height = 0.1574803!
        Me.Label69.HyperLink = Nothing
        Me.Label69.Left = 5.039371!
        Me.Label69.Name = "Label69"
        Me.Label69.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label69.Text = "19¹"
        Me.Label69.Top = 0!
        Me.Label69.Width = 0.5511808!
        '
        'Label70
        '
        Me.Label70.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label70.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label70.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label70.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label70.Height = 0.1574803!
        Me.Label70.HyperLink = Nothing
        Me.Label70.Left = 6.141733!
        Me.Label70.Name = "Label70"
        Me.Label70.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label70.Text = "20¹"
        Me.Label70.Top = 0!
        Me.Label70.Width = 0.5511816!
        '
        'Label71
        '
        Me.Label71.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label71.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label71.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label71.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label71.Height = 0.1574803!
        Me.Label71.HyperLink = Nothing
        Me.Label71.Left = 7.244095!
        Me.Label71.Name = "Label71"
        Me.Label71.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.Label71.Text = "21¹"
        Me.Label71.Top = 0!
        Me.Label71.Width = 0.5511813!
        '
        'TextBox15
        '
        Me.TextBox15.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox15.DataField = "191"
        Me.TextBox15.Height = 0.3149607!
        Me.TextBox15.Left = 5.039371!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.OutputFormat = resources.GetString("TextBox15.OutputFormat")
        Me.TextBox15.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox15.Text = "191"
        Me.TextBox15.Top = 0!
        Me.TextBox15.Width = 0.5511808!
        '
        'TextBox16
        '
        Me.TextBox16.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox16.DataField = "201"
        Me.TextBox16.Height = 0.3149607!
        Me.TextBox16.Left = 6.141733!
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.OutputFormat = resources.GetString("TextBox16.OutputFormat")
        Me.TextBox16.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox16.Text = "201"
        Me.TextBox16.Top = 0!
        Me.TextBox16.Width = 0.5511811!
        '
        'TextBox17
        '
        Me.TextBox17.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox17.DataField = "211"
        Me.TextBox17.Height = 0.3149607!
        Me.TextBox17.Left = 7.244095!
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.OutputFormat = resources.GetString("TextBox17.OutputFormat")
        Me.TextBox17.Style = "background-color: White; font-size: 8.25pt; text-align: right; vertical-align: m" &
    "iddle; ddo-char-set: 186"
        Me.TextBox17.Text = "211"
        Me.TextBox17.Top = 7.450581E-09!
        Me.TextBox17.Width = 0.5511813!
        '
        'arsaimnd2_2018
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5118055!
        Me.PageSettings.Margins.Left = 0.9722222!
        Me.PageSettings.Margins.Right = 0.5118055!
        Me.PageSettings.Margins.Top = 0.5138889!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0625!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic" &
            "", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
