Imports GrapeCity.ActiveReports
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Layout is maintained through the report designer; run-time values are filled in by the event
''' handlers at the end of the class.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class arrekins
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The disposing branch holds no code of its own, so all cleanup comes from the SectionReport
    ''' base call below; put any release of resources owned by this report inside that branch.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' The base call runs whether disposing is True or False, so SectionReport's own cleanup
        ' happens on both paths; removing it would skip that cleanup.
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the report designer
    'It can be modified using the report designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(arrekins))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label53 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label54 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label56 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label55 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label57 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label58 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label59 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label61 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line44 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line45 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label93 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label94 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line60 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line61 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line62 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line63 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line64 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line65 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line66 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line68 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line59 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.TB_Sanem_Vieta = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.TB_Izsn_Vieta = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.Label65 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label68 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label69 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label70 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label71 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label72 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label73 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Field10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Line46 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line49 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line51 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line54 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line82 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line53 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line48 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line57 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line58 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.Label91 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label92 = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label94, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_Sanem_Vieta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_Izsn_Vieta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label91, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label92, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field6, Me.Field1, Me.Field2, Me.Field3, Me.Field4, Me.Field5, Me.Line2})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'Field6
        '
        Me.Field6.DataField = "2"
        Me.Field6.Height = 0.1965278!
        Me.Field6.Left = 0.3937008!
        Me.Field6.Name = "Field6"
        Me.Field6.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; vertical-align: mid" & _
            "dle; ddo-char-set: 186"
        Me.Field6.Text = "2"
        Me.Field6.Top = 0.0!
        Me.Field6.Width = 3.149606!
        '
        'Field1
        '
        Me.Field1.CanShrink = True
        Me.Field1.DataField = "1"
        Me.Field1.Height = 0.1965278!
        Me.Field1.Left = 0.0!
        Me.Field1.Name = "Field1"
        Me.Field1.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; ddo-char-set: 186"
        Me.Field1.Text = "1"
        Me.Field1.Top = 0.0!
        Me.Field1.Width = 0.3149607!
        '
        'Field2
        '
        Me.Field2.CanShrink = True
        Me.Field2.DataField = "3"
        Me.Field2.Height = 0.1965278!
        Me.Field2.Left = 3.543307!
        Me.Field2.Name = "Field2"
        Me.Field2.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; ddo-char-set: 186"
        Me.Field2.Text = "3"
        Me.Field2.Top = 0.0!
        Me.Field2.Width = 0.5511813!
        '
        'Field3
        '
        Me.Field3.DataField = "4"
        Me.Field3.Height = 0.1965278!
        Me.Field3.Left = 4.094489!
        Me.Field3.Name = "Field3"
        Me.Field3.OutputFormat = resources.GetString("Field3.OutputFormat")
        Me.Field3.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; ddo-char-set: 186"
        Me.Field3.Text = "4"
        Me.Field3.Top = 0.0!
        Me.Field3.Width = 0.7086617!
        '
        'Field4
        '
        Me.Field4.DataField = "5"
        Me.Field4.Height = 0.1965278!
        Me.Field4.Left = 4.80315!
        Me.Field4.Name = "Field4"
        Me.Field4.OutputFormat = resources.GetString("Field4.OutputFormat")
        Me.Field4.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; ddo-char-set: 186"
        Me.Field4.Text = "5"
        Me.Field4.Top = 0.0!
        Me.Field4.Width = 0.6299211!
        '
        'Field5
        '
        Me.Field5.DataField = "6"
        Me.Field5.Height = 0.1965278!
        Me.Field5.Left = 5.433071!
        Me.Field5.Name = "Field5"
        Me.Field5.OutputFormat = resources.GetString("Field5.OutputFormat")
        Me.Field5.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; ddo-char-set: 186"
        Me.Field5.Text = "6"
        Me.Field5.Top = 0.0!
        Me.Field5.Width = 0.8470635!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 0.1!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.0!
        Me.Line2.Width = 6.299213!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.299213!
        Me.Line2.Y1 = 0.0!
        Me.Line2.Y2 = 0.0!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label3, Me.Label5, Me.Line3, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Label20, Me.Label21, Me.Label22, Me.Label24, Me.Label25, Me.Label26, Me.Label27, Me.Label28, Me.Label30, Me.Label31, Me.Label32, Me.Label33, Me.Label34, Me.Label35, Me.Label36, Me.Label38, Me.Label39, Me.Label40, Me.Label53, Me.Label54, Me.Label56, Me.Label37, Me.Label19, Me.Label55, Me.Label57, Me.Label58, Me.Label59, Me.Label61, Me.Line6, Me.Line4, Me.Line5, Me.Line44, Me.Line45, Me.Label93, Me.Label94, Me.Line60, Me.Line61, Me.Line62, Me.Line63, Me.Line64, Me.Line65, Me.Line66, Me.Line68, Me.Line59, Me.Label11, Me.TB_Sanem_Vieta, Me.Label23, Me.TB_Izsn_Vieta, Me.Line7})
        Me.ReportHeader.Height = 4.101434!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Label1
        '
        Me.Label1.Height = 0.1965278!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 12pt; text-align: right; " & _
            "ddo-char-set: 186"
        Me.Label1.Text = "Rēķins Nr."
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 3.445139!
        '
        'Label3
        '
        Me.Label3.Height = 0.1972222!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.0!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 12pt; text-align: center;" & _
            " ddo-char-set: 186"
        Me.Label3.Text = "Label3"
        Me.Label3.Top = 0.2951389!
        Me.Label3.Width = 7.086806!
        '
        'Label5
        '
        Me.Label5.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Dot
        Me.Label5.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Dot
        Me.Label5.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Dot
        Me.Label5.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Dot
        Me.Label5.Height = 0.1965278!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.445139!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 12pt; text-align: center;" & _
            " ddo-char-set: 186"
        Me.Label5.Text = "Label5"
        Me.Label5.Top = 0.0!
        Me.Label5.Width = 1.574306!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 4.724306!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.8861111!
        Me.Line3.Width = 2.362499!
        Me.Line3.X1 = 4.724306!
        Me.Line3.X2 = 7.086805!
        Me.Line3.Y1 = 0.8861111!
        Me.Line3.Y2 = 0.8861111!
        '
        'Label6
        '
        Me.Label6.Height = 0.1965278!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; font-weight: bold; t" & _
            "ext-decoration: underline; ddo-char-set: 186"
        Me.Label6.Text = "Piegādātājs:"
        Me.Label6.Top = 0.4923611!
        Me.Label6.Width = 1.18125!
        '
        'Label7
        '
        Me.Label7.Height = 0.1972222!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.0!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label7.Text = "Nosaukums"
        Me.Label7.Top = 0.6888889!
        Me.Label7.Width = 0.7875!
        '
        'Label8
        '
        Me.Label8.Height = 0.1965278!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label8.Text = "Nodokļu maksātāja reģ.kods"
        Me.Label8.Top = 0.8861111!
        Me.Label8.Width = 1.672917!
        '
        'Label9
        '
        Me.Label9.Height = 0.1972222!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.0!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label9.Text = "PVN maksātāja reģ.numurs"
        Me.Label9.Top = 1.082639!
        Me.Label9.Width = 1.672917!
        '
        'Label10
        '
        Me.Label10.Height = 0.2951389!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.0!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label10.Text = "Juridiskā adrese"
        Me.Label10.Top = 1.279861!
        Me.Label10.Width = 0.9840278!
        '
        'Label12
        '
        Me.Label12.Height = 0.1965278!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 4.724306!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label12.Text = "Bankas konta rekvizīti:"
        Me.Label12.Top = 0.8861111!
        Me.Label12.Width = 2.3625!
        '
        'Label13
        '
        Me.Label13.Height = 0.2951389!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 4.724306!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label13.Text = "Bankas nosaukums"
        Me.Label13.Top = 1.082639!
        Me.Label13.Width = 0.7875!
        '
        'Label14
        '
        Me.Label14.Height = 0.1972222!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 4.724306!
        Me.Label14.MultiLine = False
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label14.Text = "Bankas kods"
        Me.Label14.Top = 1.377778!
        Me.Label14.Width = 0.7875!
        '
        'Label15
        '
        Me.Label15.Height = 0.1965278!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.724306!
        Me.Label15.MultiLine = False
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label15.Text = "Konta nr."
        Me.Label15.Top = 1.575!
        Me.Label15.Width = 0.5909722!
        '
        'Label16
        '
        Me.Label16.Height = 0.2951389!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 5.511806!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label16.Text = "Label16"
        Me.Label16.Top = 1.082639!
        Me.Label16.Width = 1.575!
        '
        'Label17
        '
        Me.Label17.Height = 0.1972222!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 5.511806!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label17.Text = "Label17"
        Me.Label17.Top = 1.377778!
        Me.Label17.Width = 1.575!
        '
        'Label18
        '
        Me.Label18.Height = 0.1965278!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 5.315278!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label18.Text = "Label18"
        Me.Label18.Top = 1.575!
        Me.Label18.Width = 1.771528!
        '
        'Label20
        '
        Me.Label20.Height = 0.1965278!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 1.672917!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label20.Text = "Label20"
        Me.Label20.Top = 0.8861111!
        Me.Label20.Width = 3.051389!
        '
        'Label21
        '
        Me.Label21.Height = 0.1972222!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 1.672917!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label21.Text = "Label21"
        Me.Label21.Top = 1.082639!
        Me.Label21.Width = 3.051389!
        '
        'Label22
        '
        Me.Label22.Height = 0.4524227!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0.9840278!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label22.Text = "Label22"
        Me.Label22.Top = 1.279861!
        Me.Label22.Width = 3.740278!
        '
        'Label24
        '
        Me.Label24.Height = 0.1965278!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 0.0!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; font-weight: bold; t" & _
            "ext-decoration: underline; ddo-char-set: 186"
        Me.Label24.Text = "Saņēmējs:"
        Me.Label24.Top = 1.870139!
        Me.Label24.Width = 1.18125!
        '
        'Label25
        '
        Me.Label25.Height = 0.1972222!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 0.0!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label25.Text = "Nosaukums"
        Me.Label25.Top = 2.066667!
        Me.Label25.Width = 0.7875!
        '
        'Label26
        '
        Me.Label26.Height = 0.1965278!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 0.0!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label26.Text = "Nodokļu maksātāja reģ.kods"
        Me.Label26.Top = 2.263889!
        Me.Label26.Width = 1.672917!
        '
        'Label27
        '
        Me.Label27.Height = 0.1972222!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 0.0!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label27.Text = "PVN maksātāja reģ.numurs"
        Me.Label27.Top = 2.460417!
        Me.Label27.Width = 1.672917!
        '
        'Label28
        '
        Me.Label28.Height = 0.2951389!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 0.0!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label28.Text = "Juridiskā adrese"
        Me.Label28.Top = 2.657639!
        Me.Label28.Width = 0.9840278!
        '
        'Label30
        '
        Me.Label30.Height = 0.1965278!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 4.724306!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label30.Text = "Bankas konta rekvizīti:"
        Me.Label30.Top = 2.263889!
        Me.Label30.Width = 2.3625!
        '
        'Label31
        '
        Me.Label31.Height = 0.2958333!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 4.724306!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label31.Text = "Bankas nosaukums"
        Me.Label31.Top = 2.460417!
        Me.Label31.Width = 0.7875!
        '
        'Label32
        '
        Me.Label32.Height = 0.1965278!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 4.724306!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label32.Text = "Bankas kods"
        Me.Label32.Top = 2.75625!
        Me.Label32.Width = 0.7875!
        '
        'Label33
        '
        Me.Label33.Height = 0.1965278!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 4.724306!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label33.Text = "Konta nr."
        Me.Label33.Top = 2.952778!
        Me.Label33.Width = 0.5909722!
        '
        'Label34
        '
        Me.Label34.Height = 0.2958333!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 5.511806!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label34.Text = "Label34"
        Me.Label34.Top = 2.460417!
        Me.Label34.Width = 1.575!
        '
        'Label35
        '
        Me.Label35.Height = 0.1965278!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 5.511806!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label35.Text = "Label35"
        Me.Label35.Top = 2.75625!
        Me.Label35.Width = 1.575!
        '
        'Label36
        '
        Me.Label36.Height = 0.1965278!
        Me.Label36.HyperLink = Nothing
        Me.Label36.Left = 5.315278!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label36.Text = "Label36"
        Me.Label36.Top = 2.952778!
        Me.Label36.Width = 1.771528!
        '
        'Label38
        '
        Me.Label38.Height = 0.1965278!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 1.672917!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label38.Text = "Label38"
        Me.Label38.Top = 2.263889!
        Me.Label38.Width = 3.051389!
        '
        'Label39
        '
        Me.Label39.Height = 0.1972222!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 1.672917!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label39.Text = "Label39"
        Me.Label39.Top = 2.460417!
        Me.Label39.Width = 3.051389!
        '
        'Label40
        '
        Me.Label40.Height = 0.4919675!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 0.9840278!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label40.Text = "Label40"
        Me.Label40.Top = 2.657639!
        Me.Label40.Width = 3.740278!
        '
        'Label53
        '
        Me.Label53.Height = 0.1972222!
        Me.Label53.HyperLink = Nothing
        Me.Label53.Left = 0.0!
        Me.Label53.Name = "Label53"
        Me.Label53.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label53.Text = "Apmaksas termiņš un kārtība:"
        Me.Label53.Top = 3.247917!
        Me.Label53.Width = 1.771528!
        '
        'Label54
        '
        Me.Label54.Height = 0.2951389!
        Me.Label54.HyperLink = Nothing
        Me.Label54.Left = 0.5902778!
        Me.Label54.Name = "Label54"
        Me.Label54.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label54.Text = "Label54"
        Me.Label54.Top = 3.445139!
        Me.Label54.Width = 6.496528!
        '
        'Label56
        '
        Me.Label56.Height = 0.1965278!
        Me.Label56.HyperLink = Nothing
        Me.Label56.Left = 0.0!
        Me.Label56.Name = "Label56"
        Me.Label56.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label56.Text = "Piezīmes:"
        Me.Label56.Top = 3.445139!
        Me.Label56.Width = 0.6888889!
        '
        'Label37
        '
        Me.Label37.Height = 0.1972222!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 0.7875!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9.75pt; font-weight: bol" & _
            "d; ddo-char-set: 186"
        Me.Label37.Text = "Label37"
        Me.Label37.Top = 2.066667!
        Me.Label37.Width = 6.299305!
        '
        'Label19
        '
        Me.Label19.Height = 0.1972222!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0.7875!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9.75pt; font-weight: bol" & _
            "d; ddo-char-set: 186"
        Me.Label19.Text = "Label19"
        Me.Label19.Top = 0.6888889!
        Me.Label19.Width = 6.299305!
        '
        'Label55
        '
        Me.Label55.Height = 0.2951389!
        Me.Label55.HyperLink = Nothing
        Me.Label55.Left = 0.3149607!
        Me.Label55.Name = "Label55"
        Me.Label55.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center;" & _
            " ddo-char-set: 186"
        Me.Label55.Text = "Pakalpojumu un preces nosaukums"
        Me.Label55.Top = 3.779528!
        Me.Label55.Width = 3.228347!
        '
        'Label57
        '
        Me.Label57.Height = 0.2951391!
        Me.Label57.HyperLink = Nothing
        Me.Label57.Left = 3.543307!
        Me.Label57.Name = "Label57"
        Me.Label57.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center;" & _
            " ddo-char-set: 186"
        Me.Label57.Text = "Mēr- vienība"
        Me.Label57.Top = 3.779528!
        Me.Label57.Width = 0.5711012!
        '
        'Label58
        '
        Me.Label58.Height = 0.2951391!
        Me.Label58.HyperLink = Nothing
        Me.Label58.Left = 4.094489!
        Me.Label58.Name = "Label58"
        Me.Label58.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center;" & _
            " ddo-char-set: 186"
        Me.Label58.Text = "Daudzums"
        Me.Label58.Top = 3.779528!
        Me.Label58.Width = 0.7086616!
        '
        'Label59
        '
        Me.Label59.Height = 0.2951389!
        Me.Label59.HyperLink = Nothing
        Me.Label59.Left = 4.80315!
        Me.Label59.Name = "Label59"
        Me.Label59.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center;" & _
            " ddo-char-set: 186"
        Me.Label59.Text = "Cena"
        Me.Label59.Top = 3.779528!
        Me.Label59.Width = 0.6299211!
        '
        'Label61
        '
        Me.Label61.Height = 0.2951389!
        Me.Label61.HyperLink = Nothing
        Me.Label61.Left = 0.01982176!
        Me.Label61.Name = "Label61"
        Me.Label61.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center;" & _
            " ddo-char-set: 186"
        Me.Label61.Text = "Nr. P.K."
        Me.Label61.Top = 3.779528!
        Me.Label61.Width = 0.2951389!
        '
        'Line6
        '
        Me.Line6.Height = 0.9840279!
        Me.Line6.Left = 4.724306!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 2.263889!
        Me.Line6.Width = 0.0!
        Me.Line6.X1 = 4.724306!
        Me.Line6.X2 = 4.724306!
        Me.Line6.Y1 = 2.263889!
        Me.Line6.Y2 = 3.247917!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.870139!
        Me.Line4.Width = 7.086805!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 7.086805!
        Me.Line4.Y1 = 1.870139!
        Me.Line4.Y2 = 1.870139!
        '
        'Line5
        '
        Me.Line5.Height = 0.9840279!
        Me.Line5.Left = 4.724306!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.8861111!
        Me.Line5.Width = 0.0!
        Me.Line5.X1 = 4.724306!
        Me.Line5.X2 = 4.724306!
        Me.Line5.Y1 = 0.8861111!
        Me.Line5.Y2 = 1.870139!
        '
        'Line44
        '
        Me.Line44.Height = 0.0!
        Me.Line44.Left = 0.0!
        Me.Line44.LineWeight = 1.0!
        Me.Line44.Name = "Line44"
        Me.Line44.Top = 0.4923611!
        Me.Line44.Width = 7.086805!
        Me.Line44.X1 = 0.0!
        Me.Line44.X2 = 7.086805!
        Me.Line44.Y1 = 0.4923611!
        Me.Line44.Y2 = 0.4923611!
        '
        'Line45
        '
        Me.Line45.Height = 0.0!
        Me.Line45.Left = 4.724306!
        Me.Line45.LineWeight = 1.0!
        Me.Line45.Name = "Line45"
        Me.Line45.Top = 2.263889!
        Me.Line45.Width = 2.362499!
        Me.Line45.X1 = 4.724306!
        Me.Line45.X2 = 7.086805!
        Me.Line45.Y1 = 2.263889!
        Me.Line45.Y2 = 2.263889!
        '
        'Label93
        '
        Me.Label93.Height = 0.1972222!
        Me.Label93.HyperLink = Nothing
        Me.Label93.Left = 1.771528!
        Me.Label93.Name = "Label93"
        Me.Label93.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label93.Text = "Label93"
        Me.Label93.Top = 3.247917!
        Me.Label93.Width = 5.315278!
        '
        'Label94
        '
        Me.Label94.Height = 0.2951391!
        Me.Label94.HyperLink = Nothing
        Me.Label94.Left = 5.433071!
        Me.Label94.Name = "Label94"
        Me.Label94.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center;" & _
            " ddo-char-set: 186"
        Me.Label94.Text = "Summa"
        Me.Label94.Top = 3.779528!
        Me.Label94.Width = 0.8470635!
        '
        'Line60
        '
        Me.Line60.Height = 0.0!
        Me.Line60.Left = 0.0!
        Me.Line60.LineWeight = 1.0!
        Me.Line60.Name = "Line60"
        Me.Line60.Top = 4.094489!
        Me.Line60.Width = 6.299213!
        Me.Line60.X1 = 0.0!
        Me.Line60.X2 = 6.299213!
        Me.Line60.Y1 = 4.094489!
        Me.Line60.Y2 = 4.094489!
        '
        'Line61
        '
        Me.Line61.Height = 0.2951391!
        Me.Line61.Left = 0.0!
        Me.Line61.LineWeight = 1.0!
        Me.Line61.Name = "Line61"
        Me.Line61.Top = 3.779528!
        Me.Line61.Width = 0.0!
        Me.Line61.X1 = 0.0!
        Me.Line61.X2 = 0.0!
        Me.Line61.Y1 = 3.779528!
        Me.Line61.Y2 = 4.074667!
        '
        'Line62
        '
        Me.Line62.Height = 0.3149612!
        Me.Line62.Left = 0.3149607!
        Me.Line62.LineWeight = 1.0!
        Me.Line62.Name = "Line62"
        Me.Line62.Top = 3.779528!
        Me.Line62.Width = 0.0!
        Me.Line62.X1 = 0.3149607!
        Me.Line62.X2 = 0.3149607!
        Me.Line62.Y1 = 3.779528!
        Me.Line62.Y2 = 4.094489!
        '
        'Line63
        '
        Me.Line63.Height = 0.3149612!
        Me.Line63.Left = 3.543307!
        Me.Line63.LineWeight = 1.0!
        Me.Line63.Name = "Line63"
        Me.Line63.Top = 3.779528!
        Me.Line63.Width = 0.0!
        Me.Line63.X1 = 3.543307!
        Me.Line63.X2 = 3.543307!
        Me.Line63.Y1 = 3.779528!
        Me.Line63.Y2 = 4.094489!
        '
        'Line64
        '
        Me.Line64.Height = 0.3149612!
        Me.Line64.Left = 4.094489!
        Me.Line64.LineWeight = 1.0!
        Me.Line64.Name = "Line64"
        Me.Line64.Top = 3.779528!
        Me.Line64.Width = 0.0!
        Me.Line64.X1 = 4.094489!
        Me.Line64.X2 = 4.094489!
        Me.Line64.Y1 = 3.779528!
        Me.Line64.Y2 = 4.094489!
        '
        'Line65
        '
        Me.Line65.Height = 0.3149612!
        Me.Line65.Left = 4.80315!
        Me.Line65.LineWeight = 1.0!
        Me.Line65.Name = "Line65"
        Me.Line65.Top = 3.779528!
        Me.Line65.Width = 0.0!
        Me.Line65.X1 = 4.80315!
        Me.Line65.X2 = 4.80315!
        Me.Line65.Y1 = 3.779528!
        Me.Line65.Y2 = 4.094489!
        '
        'Line66
        '
        Me.Line66.Height = 0.3149612!
        Me.Line66.Left = 5.433071!
        Me.Line66.LineWeight = 1.0!
        Me.Line66.Name = "Line66"
        Me.Line66.Top = 3.779528!
        Me.Line66.Width = 0.0!
        Me.Line66.X1 = 5.433071!
        Me.Line66.X2 = 5.433071!
        Me.Line66.Y1 = 3.779528!
        Me.Line66.Y2 = 4.094489!
        '
        'Line68
        '
        Me.Line68.Height = 0.2951391!
        Me.Line68.Left = 6.299213!
        Me.Line68.LineWeight = 1.0!
        Me.Line68.Name = "Line68"
        Me.Line68.Top = 3.779528!
        Me.Line68.Width = 0.0!
        Me.Line68.X1 = 6.299213!
        Me.Line68.X2 = 6.299213!
        Me.Line68.Y1 = 3.779528!
        Me.Line68.Y2 = 4.074667!
        '
        'Line59
        '
        Me.Line59.Height = 0.0!
        Me.Line59.Left = 0.0!
        Me.Line59.LineWeight = 1.0!
        Me.Line59.Name = "Line59"
        Me.Line59.Top = 3.779528!
        Me.Line59.Width = 6.299213!
        Me.Line59.X1 = 0.0!
        Me.Line59.X2 = 6.299213!
        Me.Line59.Y1 = 3.779528!
        Me.Line59.Y2 = 3.779528!
        '
        'Label11
        '
        Me.Label11.Height = 0.1990001!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.0!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label11.Text = "Izsniegšanas vieta:"
        Me.Label11.Top = 1.671!
        Me.Label11.Width = 1.119!
        '
        'TB_Sanem_Vieta
        '
        Me.TB_Sanem_Vieta.Height = 0.199!
        Me.TB_Sanem_Vieta.Left = 1.065!
        Me.TB_Sanem_Vieta.Name = "TB_Sanem_Vieta"
        Me.TB_Sanem_Vieta.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.TB_Sanem_Vieta.Text = "TB_San_Vieta"
        Me.TB_Sanem_Vieta.Top = 1.671!
        Me.TB_Sanem_Vieta.Width = 3.659!
        '
        'Label23
        '
        Me.Label23.Height = 0.1990001!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.0!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label23.Text = "Saņemšanas vieta:"
        Me.Label23.Top = 3.049!
        Me.Label23.Width = 1.119!
        '
        'TB_Izsn_Vieta
        '
        Me.TB_Izsn_Vieta.Height = 0.1989999!
        Me.TB_Izsn_Vieta.Left = 1.065!
        Me.TB_Izsn_Vieta.Name = "TB_Izsn_Vieta"
        Me.TB_Izsn_Vieta.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.TB_Izsn_Vieta.Text = "TB_Izsn_Vieta"
        Me.TB_Izsn_Vieta.Top = 3.049!
        Me.TB_Izsn_Vieta.Width = 3.659!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.0!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 3.247917!
        Me.Line7.Width = 7.086805!
        Me.Line7.X1 = 0.0!
        Me.Line7.X2 = 7.086805!
        Me.Line7.Y1 = 3.247917!
        Me.Line7.Y2 = 3.247917!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label65, Me.Label68, Me.Label69, Me.Label70, Me.Label71, Me.Label72, Me.Label73, Me.Field10, Me.Field11, Me.Line46, Me.Line49, Me.Line51, Me.Line54, Me.Line82, Me.Line53, Me.Line48, Me.Line57, Me.Line58, Me.TextBox1, Me.Label2, Me.Label4, Me.TextBox2, Me.TextBox3})
        Me.ReportFooter.Height = 1.540032!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Label65
        '
        Me.Label65.Height = 0.2362205!
        Me.Label65.HyperLink = Nothing
        Me.Label65.Left = 2.992126!
        Me.Label65.Name = "Label65"
        Me.Label65.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center;" & _
            " ddo-char-set: 186"
        Me.Label65.Text = "Kopā:"
        Me.Label65.Top = 0.0!
        Me.Label65.Width = 0.8661417!
        '
        'Label68
        '
        Me.Label68.Height = 0.2362205!
        Me.Label68.HyperLink = Nothing
        Me.Label68.Left = 2.992126!
        Me.Label68.Name = "Label68"
        Me.Label68.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label68.Text = "Pievienotās vērtības nodoklis, 18 % PVN likme"
        Me.Label68.Top = 0.2362205!
        Me.Label68.Width = 2.440945!
        '
        'Label69
        '
        Me.Label69.Height = 0.1972222!
        Me.Label69.HyperLink = Nothing
        Me.Label69.Left = 5.433071!
        Me.Label69.Name = "Label69"
        Me.Label69.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: right; " & _
            "ddo-char-set: 186"
        Me.Label69.Text = "Label69"
        Me.Label69.Top = 0.2362205!
        Me.Label69.Width = 0.8661417!
        '
        'Label70
        '
        Me.Label70.Height = 0.1965278!
        Me.Label70.HyperLink = Nothing
        Me.Label70.Left = 2.992126!
        Me.Label70.Name = "Label70"
        Me.Label70.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label70.Text = "Kopējā summa"
        Me.Label70.Top = 0.472441!
        Me.Label70.Width = 2.440945!
        '
        'Label71
        '
        Me.Label71.Height = 0.1965278!
        Me.Label71.HyperLink = Nothing
        Me.Label71.Left = 5.433071!
        Me.Label71.Name = "Label71"
        Me.Label71.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: right; " & _
            "ddo-char-set: 186"
        Me.Label71.Text = "Label71"
        Me.Label71.Top = 0.472441!
        Me.Label71.Width = 0.8661417!
        '
        'Label72
        '
        Me.Label72.Height = 0.1972222!
        Me.Label72.HyperLink = Nothing
        Me.Label72.Left = 0.0!
        Me.Label72.Name = "Label72"
        Me.Label72.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.Label72.Text = "Kopējā summa (ar vārdiem):"
        Me.Label72.Top = 0.1574803!
        Me.Label72.Width = 1.672917!
        '
        'Label73
        '
        Me.Label73.Height = 0.5902778!
        Me.Label73.HyperLink = Nothing
        Me.Label73.Left = 0.0!
        Me.Label73.Name = "Label73"
        Me.Label73.Style = "background-color: rgb(255,255,255); font-family: Microsoft\000020Sans\000020Serif; " & _
            "font-size: 8.25pt; ddo-char-set: 186"
        Me.Label73.Text = "Label73"
        Me.Label73.Top = 0.39375!
        Me.Label73.Width = 2.992126!
        '
        'Field10
        '
        Me.Field10.DataField = "4"
        Me.Field10.Height = 0.2362205!
        Me.Field10.Left = 4.094489!
        Me.Field10.Name = "Field10"
        Me.Field10.OutputFormat = resources.GetString("Field10.OutputFormat")
        Me.Field10.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: center;" & _
            " ddo-char-set: 186"
        Me.Field10.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.Field10.Text = "4"
        Me.Field10.Top = 0.0!
        Me.Field10.Width = 0.7086616!
        '
        'Field11
        '
        Me.Field11.DataField = "6"
        Me.Field11.Height = 0.2362205!
        Me.Field11.Left = 5.433071!
        Me.Field11.Name = "Field11"
        Me.Field11.OutputFormat = resources.GetString("Field11.OutputFormat")
        Me.Field11.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; text-align: right; " & _
            "ddo-char-set: 186"
        Me.Field11.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.Field11.Text = "6"
        Me.Field11.Top = 0.0!
        Me.Field11.Width = 0.8661417!
        '
        'Line46
        '
        Me.Line46.Height = 0.0!
        Me.Line46.Left = 0.0!
        Me.Line46.LineWeight = 1.0!
        Me.Line46.Name = "Line46"
        Me.Line46.Top = 0.0!
        Me.Line46.Width = 6.299213!
        Me.Line46.X1 = 0.0!
        Me.Line46.X2 = 6.299213!
        Me.Line46.Y1 = 0.0!
        Me.Line46.Y2 = 0.0!
        '
        'Line49
        '
        Me.Line49.Height = 0.7086615!
        Me.Line49.Left = 2.992126!
        Me.Line49.LineWeight = 1.0!
        Me.Line49.Name = "Line49"
        Me.Line49.Top = 0.0!
        Me.Line49.Width = 0.0!
        Me.Line49.X1 = 2.992126!
        Me.Line49.X2 = 2.992126!
        Me.Line49.Y1 = 0.0!
        Me.Line49.Y2 = 0.7086615!
        '
        'Line51
        '
        Me.Line51.Height = 0.2362205!
        Me.Line51.Left = 4.80315!
        Me.Line51.LineWeight = 1.0!
        Me.Line51.Name = "Line51"
        Me.Line51.Top = 0.0!
        Me.Line51.Width = 0.0!
        Me.Line51.X1 = 4.80315!
        Me.Line51.X2 = 4.80315!
        Me.Line51.Y1 = 0.0!
        Me.Line51.Y2 = 0.2362205!
        '
        'Line54
        '
        Me.Line54.Height = 0.7086615!
        Me.Line54.Left = 5.433071!
        Me.Line54.LineWeight = 1.0!
        Me.Line54.Name = "Line54"
        Me.Line54.Top = 0.0!
        Me.Line54.Width = 0.0!
        Me.Line54.X1 = 5.433071!
        Me.Line54.X2 = 5.433071!
        Me.Line54.Y1 = 0.0!
        Me.Line54.Y2 = 0.7086615!
        '
        'Line82
        '
        Me.Line82.Height = 0.2362205!
        Me.Line82.Left = 4.094489!
        Me.Line82.LineWeight = 1.0!
        Me.Line82.Name = "Line82"
        Me.Line82.Top = 0.0!
        Me.Line82.Width = 0.0!
        Me.Line82.X1 = 4.094489!
        Me.Line82.X2 = 4.094489!
        Me.Line82.Y1 = 0.0!
        Me.Line82.Y2 = 0.2362205!
        '
        'Line53
        '
        Me.Line53.Height = 0.7086615!
        Me.Line53.Left = 6.299213!
        Me.Line53.LineWeight = 1.0!
        Me.Line53.Name = "Line53"
        Me.Line53.Top = 0.0!
        Me.Line53.Width = 0.0!
        Me.Line53.X1 = 6.299213!
        Me.Line53.X2 = 6.299213!
        Me.Line53.Y1 = 0.0!
        Me.Line53.Y2 = 0.7086615!
        '
        'Line48
        '
        Me.Line48.Height = 0.0!
        Me.Line48.Left = 2.992126!
        Me.Line48.LineWeight = 1.0!
        Me.Line48.Name = "Line48"
        Me.Line48.Top = 0.2362205!
        Me.Line48.Width = 3.307087!
        Me.Line48.X1 = 2.992126!
        Me.Line48.X2 = 6.299213!
        Me.Line48.Y1 = 0.2362205!
        Me.Line48.Y2 = 0.2362205!
        '
        'Line57
        '
        Me.Line57.Height = 0.0!
        Me.Line57.Left = 2.992126!
        Me.Line57.LineWeight = 1.0!
        Me.Line57.Name = "Line57"
        Me.Line57.Top = 0.472441!
        Me.Line57.Width = 3.307087!
        Me.Line57.X1 = 2.992126!
        Me.Line57.X2 = 6.299213!
        Me.Line57.Y1 = 0.472441!
        Me.Line57.Y2 = 0.472441!
        '
        'Line58
        '
        Me.Line58.Height = 0.0!
        Me.Line58.Left = 2.992126!
        Me.Line58.LineWeight = 1.0!
        Me.Line58.Name = "Line58"
        Me.Line58.Top = 0.7086615!
        Me.Line58.Width = 3.307087!
        Me.Line58.X1 = 2.992126!
        Me.Line58.X2 = 6.299213!
        Me.Line58.Y1 = 0.7086615!
        Me.Line58.Y2 = 0.7086615!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.08543296!
        Me.TextBox1.Left = 0.0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; ddo-char-set: 186"
        Me.TextBox1.Text = "paraksts5"
        Me.TextBox1.Top = 1.375!
        Me.TextBox1.Width = 7.01!
        '
        'Label2
        '
        Me.Label2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Height = 0.1965278!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.992!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; font-style: ital" & _
            "ic; ddo-char-set: 186"
        Me.Label2.Text = "Pārrēķins EUR pēc kursa 0.702804 LVL / 1 €"
        Me.Label2.Top = 0.7090001!
        Me.Label2.Width = 2.440945!
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.1965278!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 5.432945!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 8.25pt; font-style: ital" & _
            "ic; text-align: right; ddo-char-set: 186"
        Me.Label4.Text = "Label4"
        Me.Label4.Top = 0.7090001!
        Me.Label4.Width = 0.8661418!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.253!
        Me.TextBox2.Left = 3.437!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Text = "TextBox2"
        Me.TextBox2.Top = 1.059!
        Me.TextBox2.Width = 3.573!
        '
        'TextBox3
        '
        Me.TextBox3.Height = 0.2529999!
        Me.TextBox3.Left = 0.0!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Text = "TextBox3"
        Me.TextBox3.Top = 1.059!
        Me.TextBox3.Width = 3.375!
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label91, Me.Label92})
        Me.PageFooter.Height = 0.1666667!
        Me.PageFooter.Name = "PageFooter"
        '
        'Label91
        '
        Me.Label91.Height = 0.1666667!
        Me.Label91.HyperLink = Nothing
        Me.Label91.Left = 0.0!
        Me.Label91.Name = "Label91"
        Me.Label91.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label91.Text = Nothing
        Me.Label91.Top = 0.0!
        Me.Label91.Width = 2.75625!
        '
        'Label92
        '
        Me.Label92.Height = 0.1666667!
        Me.Label92.HyperLink = Nothing
        Me.Label92.Left = 3.149306!
        Me.Label92.Name = "Label92"
        Me.Label92.Style = "font-family: Microsoft\000020Sans\000020Serif; font-size: 9pt; ddo-char-set: 186"
        Me.Label92.Text = Nothing
        Me.Label92.Top = 0.0!
        Me.Label92.Width = 0.8664423!
        '
        'arrekins
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.75!
        Me.PageSettings.Margins.Right = 0.0!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.104167!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'inherit'; font-style: inherit; font-variant: inherit; font-weight: bo" & _
                    "ld; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'Times New Roman'; font-style: italic; font-variant: inherit; font-we" & _
                    "ight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'inherit'; font-style: inherit; font-variant: inherit; font-weight: bo" & _
                    "ld; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label94, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_Sanem_Vieta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_Izsn_Vieta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label91, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label92, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' The Detail columns start at 0, 0.3937, 3.5433, 4.0945, 4.8031 and 5.4331 inches. These match
    ''' the header's column lines Line61 to Line68 and the footer lines, so moving a column means
    ''' moving its lines too.
    ''' </summary>
    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Made bold at run time when the setting frmrekins01-arrekins-nosaukumu-trekni is 1.
    ''' </summary>
    Friend WithEvents Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Field1 is bound to field "1", which FetchData fills with dc + 1, so grid row 0 prints as 1.
    ''' It sits at the left edge under the Label61 header "Nr. P.K." and, with CanShrink, may print
    ''' shorter than its designed height.
    ''' </summary>
    Friend WithEvents Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Field2 is bound to field "3", which FetchData copies from IGrid1 column "2". It prints under
    ''' the unit header Label57, whose Left of 3.5433 matches Field2's Left.
    ''' </summary>
    Friend WithEvents Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Field3 is bound to field "4" (IGrid1 column "3"), the quantity column. Its OutputFormat
    ''' comes from the resource file, and Field10 in the footer sums the same field "4".
    ''' </summary>
    Friend WithEvents Field3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Field4 is bound to field "5" (IGrid1 column "4") and prints under the price header Label59;
    ''' unlike Field3 and Field5, no footer total uses this field.
    ''' </summary>
    Friend WithEvents Field4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Field5 is bound to field "6" (IGrid1 column "5"), the right-aligned amount. Field11 sums the
    ''' same field "6", so the footer total is the sum of exactly the values printed here.
    ''' </summary>
    Friend WithEvents Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Line2 has weight 0.1 and sits at Top 0 of every Detail row, which draws a thin rule between
    ''' rows. Its width of 6.2992 ends at the table's right edge, Line68.
    ''' </summary>
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' ReportHeader prints once, before any Detail rows. Within its 4.1014 in it holds the title,
    ''' supplier block, customer block, payment terms and, at the bottom, the column header row.
    ''' </summary>
    Friend WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    ''' <summary>
    ''' Label1 is right-aligned and ends at 3.4451, where Label5 begins, so DataInitialize's
    ''' "&lt;Combo101 text&gt; Nr." reads straight into the number shown in Label5.
    ''' </summary>
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Date line built from "yyyy\.\g\a\d\a dd\." plus Menesis of the month. For 5 March 2014 it
    ''' gives "2014.gada 05." followed by Menesis(3).
    ''' </summary>
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' DataInitialize fills Label5 with Combo1 text, a space, then txtFields text. The dotted
    ''' border on all four sides frames that value.
    ''' </summary>
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Line3 is the top edge of the supplier bank box, running from 4.7243 to 7.0868 at 0.8861.
    ''' Line5 is the box's left edge, and Line4 closes it at the bottom.
    ''' </summary>
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' This heading sits at 0.4924, on the same Top as Line44, so it starts right under the rule
    ''' that closes the title lines.
    ''' </summary>
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Caption only; the company name itself goes in Label19 on the same row, from
    ''' GetAtslega("Company").
    ''' </summary>
    Friend WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Caption for Label20, which DataInitialize fills from GetAtslega("NMR").
    ''' </summary>
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Caption for Label21, which DataInitialize fills from GetAtslega("PVN").
    ''' </summary>
    Friend WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Caption for Label22, which DataInitialize builds from the Iela, Pilseta and PastsID settings
    ''' joined with ", ".
    ''' </summary>
    Friend WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Heading of the supplier bank box. Its values, Label16 to Label18, come from the Banka,
    ''' BankasKods and Konts settings.
    ''' </summary>
    Friend WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The recipient block starts at 1.8701, the same Top as the full-width separator Line4.
    ''' </summary>
    Friend WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label26 to Label28 and Label30 to Label33 are fixed captions. The matching values (Label37
    ''' to Label40 and Label34 to Label36) are set only when a Klients row is read; otherwise they
    ''' keep their designer text.
    ''' </summary>
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Caption for the payment terms row. Its value, Label93, takes Combo5 text from the invoice
    ''' form.
    ''' </summary>
    Friend WithEvents Label53 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label54 receives the form's TextBox1 text as notes. At 0.2951 in tall and 6.4965 in wide,
    ''' longer notes get more than one line.
    ''' </summary>
    Friend WithEvents Label54 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label56 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label55, Label57, Label58, Label59, Label61 and Label94 make up the column header row. Each
    ''' Left lines up with the matching Detail field, so moving a column means moving its header
    ''' label too.
    ''' </summary>
    Friend WithEvents Label55 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label57 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label58 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label59 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label61 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Line6 is the left edge of the customer bank box, from 2.2639 to 3.2479; Line45 is that box's
    ''' top edge.
    ''' </summary>
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Line4 is the full-width separator between the supplier and recipient blocks.
    ''' </summary>
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Line44 is the full-width rule under the title and date lines.
    ''' </summary>
    Friend WithEvents Line44 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line45 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label93 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label94 becomes "Summa, €" when the year is after 2013 and "Summa, Ls" otherwise. For whole
    ''' years this is the same split as the currency words in Label73, which test Year &gt;= 2014.
    ''' </summary>
    Friend WithEvents Label94 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Line60 closes the column header row at 4.0945, inside the header's height of 4.1014, so the
    ''' first Detail row starts right below it.
    ''' </summary>
    Friend WithEvents Line60 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Line61 to Line68 are the vertical column dividers. Their X values match the Detail field
    ''' Left values and the right edge at 6.2992.
    ''' </summary>
    Friend WithEvents Line61 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line62 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line63 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line64 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line65 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line66 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line68 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Line59 is the top edge of the column header row, at 3.7795.
    ''' </summary>
    Friend WithEvents Line59 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Line7 separates the customer block from the payment terms row, at 3.2479.
    ''' </summary>
    Friend WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' ReportFooter prints once, after the last Detail row. That placement lets the GrandTotal
    ''' fields Field10 and Field11 add up every row FetchData returned.
    ''' </summary>
    Friend WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    ''' <summary>
    ''' Caption on the first footer row, which lines up with the table columns through Line82,
    ''' Line51 and Line54.
    ''' </summary>
    Friend WithEvents Label65 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The designer text is replaced at run time with the rate from IGrid2 cell (1, 0); a rate of
    ''' -1 prints as "-".
    ''' </summary>
    Friend WithEvents Label68 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label69 gets IGrid2 cell (1, 1) as text, or "-" when the rate in cell (1, 0) is -1. For a
    ''' rate other than -1, DataInitialize assigns the same cell text twice.
    ''' </summary>
    Friend WithEvents Label69 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label70 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label71 shows IGrid2 cell (2, 1) as text, unformatted. The Value of that same cell drives
    ''' Label73's words and Label4's conversion, so all three show the same total.
    ''' </summary>
    Friend WithEvents Label71 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label72 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Amount in words: an optional "Mīnus ", then LsTx of the total, then the currency word, then
    ''' two cent digits. Dates from 2014 use euro/centi, earlier dates Ls/santīmi. The cents come
    ''' from Abs(total - Fix(total)) * 100, so both 12.34 and -12.34 give "34". The prefix uses Int,
    ''' which floors, so -0.50 also gets "Mīnus ".
    ''' </summary>
    Friend WithEvents Label73 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Field10 and Field11 are grand totals of fields "4" (quantity) and "6" (amount) over every
    ''' fetched row.
    ''' </summary>
    Friend WithEvents Field10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Field11 has no row-count logic of its own. With SummaryType GrandTotal and DataField "6",
    ''' its value is the sum of every Field5 value.
    ''' </summary>
    Friend WithEvents Field11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Line49, Line54 and Line53 run all 0.7087 in of the three total rows. Line82 and Line51 span
    ''' only the first row (0.2362), around the quantity total Field10.
    ''' </summary>
    Friend WithEvents Line46 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line49 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line51 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line54 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line82 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line53 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line48 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line57 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line58 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' PageHeader is 0 in tall and has no controls, so it takes up no page space.
    ''' </summary>
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' The page footer labels Label91 and Label92 start with no text, and nothing in this class
    ''' assigns them.
    ''' </summary>
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents Label91 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label92 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Signature and footer texts are taken from settings keys in DataInitialize.
    ''' </summary>
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The conversion note shows only from 1 Oct to 31 Dec 2013 (total / 0.702804, shown in EUR)
    ''' and from 1 Jan to 30 Jun 2014 (total * 0.702804, shown in LVL). For example, 70.2804 LVL
    ''' gives 100.00. At any other date both Label2 and Label4 are hidden.
    ''' </summary>
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label4 is the converted total formatted "0.00". For example, 100 LVL dated December 2013
    ''' gives 100 / 0.702804 = 142.2872 before Apalot rounds it.
    ''' </summary>
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' TextBox2 (right half, from 3.437) and TextBox3 (left half, 0 to 3.375) hold the right and
    ''' left signature texts from settings, side by side at 1.059.
    ''' </summary>
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Label11 sits on the same row as TB_Sanem_Vieta at 1.671, and DataInitialize always gives the
    ''' two the same Visible value.
    ''' </summary>
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Hidden together with Label11 when the form's TB_Sanem_Vieta is blank after trimming;
    ''' TB_Izsn_Vieta and Label23 follow the same rule.
    ''' </summary>
    Private WithEvents TB_Sanem_Vieta As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Label23 shares row 3.049 with TB_Izsn_Vieta and is shown or hidden together with it.
    ''' </summary>
    Private WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TB_Izsn_Vieta As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Index of the next IGrid1 row for FetchData. It starts at 0 and is only ever incremented, so
    ''' a report instance reads the grid rows once.
    ''' </summary>
    Dim dc As Integer

    ''' <summary>
    ''' Registers fields "1" to "6", which must match the DataField names of the Detail and footer
    ''' text boxes. It then fills the header and footer from the invoice form, the settings read by
    ''' GetAtslega and, when a customer is selected, the Klients row. If no customer is selected,
    ''' the customer labels are not touched. The numeric line labels must stay, because Erl reports
    ''' the last one reached to Kluda.
    ''' </summary>
    Private Sub arrekins_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo Err_

        ' rstSQL is assigned only inside the selected-customer branch and is closed there. Read is
        ' called once, so when more than one Klients row matches, only the first is used.
        Dim rstSQL As VistaDB.Provider.VistaDBDataReader

15:     Using cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
16:         Using cmd As New VistaDB.Provider.VistaDBCommand("", cnn)
17:
18:             cnn.Open()

200:            Me.Fields.Add("1")
211:            Me.Fields.Add("2")
212:            Me.Fields.Add("3")
213:            Me.Fields.Add("4")
214:            Me.Fields.Add("5")
215:            Me.Fields.Add("6")

551:            Label1.Text = frmrekins.Combo101.Text & " Nr."
590:            Label3.Text = frmrekins.DateTimePicker1.Value.ToString("yyyy\.\g\a\d\a dd\.") & Menesis(frmrekins.DateTimePicker1.Value.Month)
600:            Label5.Text = frmrekins.Combo1.Text & " " & frmrekins.txtFields.Text

610:            Label19.Text = GetAtslega("Company")
611:            Label20.Text = GetAtslega("NMR")
612:            Label21.Text = GetAtslega("PVN")
613:            Label22.Text = GetAtslega("Iela") & ", " & GetAtslega("Pilseta") & ", " & GetAtslega("PastsID")
620:            If frmrekins.ComboBox1.SelectedIndex <> -1 Then

640:                cmd.CommandText = "SELECT * FROM Klients WHERE KlientsID = @KlientsID"
                    ' The KlientsID comes from the item data of the selected ComboBox1 entry, not
                    ' from its text or index.
                    cmd.Parameters.AddWithValue("@KlientsID", VB6.GetItemData(frmrekins.ComboBox1, frmrekins.ComboBox1.SelectedIndex))
641:                rstSQL = cmd.ExecuteReader

650:                If rstSQL.Read Then
670:                    Label37.Text = rstSQL("Uzvards").ToString() & " " & rstSQL("Vards").ToString()
680:                    Label40.Text = rstSQL("Iela").ToString() & ", " & rstSQL("Pilseta").ToString() & ", " & rstSQL("PastsID").ToString()
690:                    Label38.Text = rstSQL("NMR").ToString()
700:                    Label39.Text = rstSQL("PVN").ToString()

710:                    Label34.Text = rstSQL("Banka").ToString()
720:                    Label35.Text = rstSQL("BankasID").ToString()
730:                    Label36.Text = rstSQL("Konts").ToString()
750:
                    End If
760:                rstSQL.Close()

780:
                End If

781:
            End Using
782:
        End Using

790:    Label93.Text = frmrekins.Combo5.Text
800:    Label54.Text = frmrekins.TextBox1.Text

810:    Label68.Text = "Pievienotās vērtības nodoklis " & If(CInt(frmrekins.IGrid2.Cells(1, 0).Value) = -1, "-", CStr(frmrekins.IGrid2.Cells(1, 0).Value)) & " %"

820:    Label69.Text = IIf(Val(frmrekins.IGrid2.Cells(1, 0).Value) = -1, "-", frmrekins.IGrid2.Cells(1, 1).Text)
830:    If Val(frmrekins.IGrid2.Cells(1, 0).Value) <> -1 Then Label69.Text = frmrekins.IGrid2.Cells(1, 1).Text

840:    Label71.Text = frmrekins.IGrid2.Cells(2, 1).Text

850:    Label73.Text = IIf(Int(CDbl(frmrekins.IGrid2.Cells(2, 1).Value)) < 0, "Mīnus ", "") & _
                       LsTx(CType(frmrekins.IGrid2.Cells(2, 1).Value, Decimal)) & _
                       IIf(frmrekins.DateTimePicker1.Value.Year >= 2014, " euro ", " Ls ") & _
                       VB6.Format(Math.Abs(CType(frmrekins.IGrid2.Cells(2, 1).Value, Decimal) - _
                                              Fix(CType(frmrekins.IGrid2.Cells(2, 1).Value, Decimal))) * 100, "00") & _
                       IIf(frmrekins.DateTimePicker1.Value.Year >= 2014, " centi", " santīmi")

980:    Label16.Text = GetAtslega("Banka")
990:    Label17.Text = GetAtslega("BankasKods")
1000:   Label18.Text = GetAtslega("Konts")


1050:   TextBox1.Text = GetAtslega("Rekinaparaksts5")
1060:   TextBox3.Text = GetAtslega("frmrekins01-arrekins-kreisaparakstateksti")
1070:   TextBox2.Text = GetAtslega("frmrekins01-arrekins-labaparakstateksti")

1100:   If CInt(Val(GetAtslega("frmrekins01-arrekins-nosaukumu-trekni"))) = 1 Then
1110:       Field6.Font = New GrapeCity.ActiveReports.Document.Drawing.Font(Field6.Font, GrapeCity.ActiveReports.Document.Drawing.FontStyle.Bold)
1120:
        End If

2000:   If frmrekins.DateTimePicker1.Value.Year > 2013 Then
2010:       Label94.Text = "Summa, €"
2020:
        Else
2030:       Label94.Text = "Summa, Ls"
2040:
        End If

2050:   If frmrekins.TB_Sanem_Vieta.Text.Trim = "" Then
2051:       Label11.Visible = False
2052:       TB_Sanem_Vieta.Visible = False
2053:
        Else
2054:       Label11.Visible = True
2055:       TB_Sanem_Vieta.Visible = True
2056:       TB_Sanem_Vieta.Text = frmrekins.TB_Sanem_Vieta.Text.Trim
2057:
        End If

2060:   If frmrekins.TB_Izsn_Vieta.Text.Trim = "" Then
2061:       Label23.Visible = False
2062:       TB_Izsn_Vieta.Visible = False
2063:
        Else
2064:       Label23.Visible = True
2065:       TB_Izsn_Vieta.Visible = True
2066:       TB_Izsn_Vieta.Text = frmrekins.TB_Izsn_Vieta.Text.Trim
2067:
        End If

2100:   If frmrekins.DateTimePicker1.Value >= #10/1/2013# And frmrekins.DateTimePicker1.Value <= #12/31/2013 11:59:59 PM# Then
2110:       Label2.Visible = True
2120:       Label4.Visible = True
2125:       Label2.Text = "Pārrēķins EUR pēc kursa 0.702804 LVL / 1 €"
2130:       Label4.Text = Apalot(CType(frmrekins.IGrid2.Cells(2, 1).Value, Decimal) / 0.702804D).ToString("0.00")

2140:
        ElseIf frmrekins.DateTimePicker1.Value >= #1/1/2014# And frmrekins.DateTimePicker1.Value <= #6/30/2014 11:59:59 PM# Then
2150:       Label2.Visible = True
2160:       Label4.Visible = True
2165:       Label2.Text = "Pārrēķins LVL pēc kursa 0.702804 LVL / 1 €"
2170:       Label4.Text = Apalot(CType(frmrekins.IGrid2.Cells(2, 1).Value, Decimal) * 0.702804D).ToString("0.00")

2180:
        Else
2190:       Label2.Visible = False
2200:       Label4.Visible = False
2210:
        End If


9000:   Exit Sub
' Logs the error and clears it; the report still runs with whatever labels were set before the
' failure.
Err_:
9030:   Kluda("arrekins", "ActiveReport_DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()

    End Sub

    ''' <summary>
    ''' Supplies one detail row per call from IGrid1, using dc as the 0-based grid row. EOF is
    ''' raised once dc passes the last row, so an empty grid gives no detail rows and the footer
    ''' totals come out as zero sums. Field "1" is the printed row number (dc + 1), and grid columns
    ''' "1" to "5" feed fields "2" to "6".
    ''' </summary>
    Private Sub arrekins_FetchData(ByVal sender As System.Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo Err_
20:
30:     eArgs.EOF = False

50:     If frmrekins.IGrid1.Rows.Count - 1 < dc Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If

110:    Me.Fields("1").Value = dc + 1
120:    Me.Fields("2").Value = frmrekins.IGrid1.Cells(Me.dc, "1").Value
130:    Me.Fields("3").Value = frmrekins.IGrid1.Cells(Me.dc, "2").Value
131:    Me.Fields("4").Value = frmrekins.IGrid1.Cells(Me.dc, "3").Value
140:    Me.Fields("5").Value = frmrekins.IGrid1.Cells(Me.dc, "4").Value
150:    Me.Fields("6").Value = frmrekins.IGrid1.Cells(Me.dc, "5").Value

220:    Me.dc = Me.dc + 1

9000:   Exit Sub
' On any error the row is logged and EOF is forced, so a bad cell ends the detail section instead
' of being fetched again and again.
Err_:
9030:   Kluda(Me.Name, "arrekins_FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
9060:   eArgs.EOF = True

    End Sub

    ''' <summary>
    ''' Sets the top margin from the setting frmrekins-briva-augsa-cm, converting centimetres to
    ''' inches by * 0.3937, so 2 cm gives 0.7874 in. A missing or non-numeric setting gives Val = 0,
    ''' which makes the top margin zero. This runs after the designer, so it replaces the designer's
    ''' 0.5 in.
    ''' </summary>
    Private Sub arrekins_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
10:     On Error GoTo Err_

100:    Call arSetPortrets(Me)

        ' Val reads leading digits and stops at the first other character. So "2.5cm" gives 2.5,
        ' which becomes 0.98425 in once multiplied by 0.3937.
        Dim augsa As Double
50:     augsa = Val(GetAtslega("frmrekins-briva-augsa-cm"))
60:     augsa = augsa * 0.3937

70:     Me.PageSettings.Margins.Top = augsa

9000:   Exit Sub
' An error from arSetPortrets jumps straight here, so in that case the top margin is not changed
' from the settings value.
Err_:
9030:   Kluda(Me.Name, "RepoertStart", Erl, Err.Number, Err.Source, Err.Description)
    End Sub

End Class
