Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.ComponentModel
Imports VistaDB.Provider
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Section report for one cash disbursement order. The header holds company data, the detail prints
''' one line per row of the entry form's grid, and the footer holds the totals, the recipient, the
''' amount in words and the signature fields.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class arkasesizdevord
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Creating the report only builds its layout. Every value is read from frmizdevieraksts later,
    ''' in DataInitialize and FetchData, so that form must still hold the order's data when the
    ''' report runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The disposing branch holds no code, so all cleanup is left to the base report's Dispose.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.

    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arkasesizdevord))
            Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
            Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
            Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
            Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
            Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
            Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
            Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
            Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
            Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
            Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
            Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
            Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
            CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label42, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label43, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'Detail1
            '
            Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox5, Me.TextBox6, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.Line9})
            Me.Detail1.Height = 0.1607939!
            Me.Detail1.Name = "Detail1"
            '
            'TextBox5
            '
            Me.TextBox5.DataField = "Valutaskods"
            Me.TextBox5.Height = 0.1574803!
            Me.TextBox5.Left = 5.669292!
            Me.TextBox5.Name = "TextBox5"
            Me.TextBox5.OutputFormat = resources.GetString("TextBox5.OutputFormat")
            Me.TextBox5.Style = "font-size: 9pt; text-align: center"
            Me.TextBox5.Text = "Valutaskods"
            Me.TextBox5.Top = 0.0!
            Me.TextBox5.Width = 0.3937004!
            '
            'TextBox6
            '
            Me.TextBox6.DataField = "SummaLVL"
            Me.TextBox6.Height = 0.1574803!
            Me.TextBox6.Left = 6.062993!
            Me.TextBox6.Name = "TextBox6"
            Me.TextBox6.OutputFormat = resources.GetString("TextBox6.OutputFormat")
            Me.TextBox6.Style = "text-align: right"
            Me.TextBox6.Text = "SummaLVL"
            Me.TextBox6.Top = 0.0!
            Me.TextBox6.Width = 0.7874014!
            '
            'TextBox1
            '
            Me.TextBox1.DataField = "1"
            Me.TextBox1.Height = 0.1574803!
            Me.TextBox1.Left = 0.0!
            Me.TextBox1.Name = "TextBox1"
            Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
            Me.TextBox1.Style = "font-size: 9pt; text-align: left"
            Me.TextBox1.Text = "1"
            Me.TextBox1.Top = 0.0!
            Me.TextBox1.Width = 2.677166!
            '
            'TextBox2
            '
            Me.TextBox2.DataField = "2"
            Me.TextBox2.Height = 0.1574803!
            Me.TextBox2.Left = 2.677166!
            Me.TextBox2.Name = "TextBox2"
            Me.TextBox2.Style = "font-size: 9pt"
            Me.TextBox2.Text = "2"
            Me.TextBox2.Top = 0.0!
            Me.TextBox2.Width = 2.204725!
            '
            'TextBox3
            '
            Me.TextBox3.DataField = "3"
            Me.TextBox3.Height = 0.1574803!
            Me.TextBox3.Left = 4.88189!
            Me.TextBox3.Name = "TextBox3"
            Me.TextBox3.OutputFormat = resources.GetString("TextBox3.OutputFormat")
            Me.TextBox3.Style = "text-align: right"
            Me.TextBox3.Text = "3"
            Me.TextBox3.Top = 0.0!
            Me.TextBox3.Width = 0.7874015!
            '
            'Line9
            '
            Me.Line9.Height = 0.0!
            Me.Line9.Left = 0.0!
            Me.Line9.LineWeight = 1.0!
            Me.Line9.Name = "Line9"
            Me.Line9.Top = 0.0!
            Me.Line9.Width = 6.850394!
            Me.Line9.X1 = 6.850394!
            Me.Line9.X2 = 0.0!
            Me.Line9.Y1 = 0.0!
            Me.Line9.Y2 = 0.0!
            '
            'Label22
            '
            Me.Label22.Height = 0.1574804!
            Me.Label22.HyperLink = Nothing
            Me.Label22.Left = 3.622047!
            Me.Label22.Name = "Label22"
            Me.Label22.Style = "font-size: 6.75pt; text-align: right; ddo-char-set: 186"
            Me.Label22.Text = "Label22"
            Me.Label22.Top = 2.913386!
            Me.Label22.Width = 3.228347!
            '
            'ReportHeader1
            '
            Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label3, Me.Label2, Me.Label1, Me.Label6, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Label23, Me.Label24, Me.Label25, Me.Label26, Me.Label27, Me.Label4, Me.Label28, Me.Label44})
            Me.ReportHeader1.Height = 1.427083!
            Me.ReportHeader1.Name = "ReportHeader1"
            '
            'Label3
            '
            Me.Label3.Height = 0.3149606!
            Me.Label3.HyperLink = Nothing
            Me.Label3.Left = 0.6299213!
            Me.Label3.Name = "Label3"
            Me.Label3.Style = "font-size: 9.75pt; text-align: left; text-decoration: underline"
            Me.Label3.Text = "Label3"
            Me.Label3.Top = 0.3149606!
            Me.Label3.Width = 3.779528!
            '
            'Label2
            '
            Me.Label2.Height = 0.2362205!
            Me.Label2.HyperLink = Nothing
            Me.Label2.Left = 5.511811!
            Me.Label2.Name = "Label2"
            Me.Label2.Style = "font-size: 9.75pt; text-align: left; text-decoration: underline"
            Me.Label2.Text = "Label2"
            Me.Label2.Top = 0.0!
            Me.Label2.Width = 1.338583!
            '
            'Label1
            '
            Me.Label1.Height = 0.3149606!
            Me.Label1.HyperLink = Nothing
            Me.Label1.Left = 0.0!
            Me.Label1.Name = "Label1"
            Me.Label1.Style = "font-family: Microsoft Sans Serif; font-size: 9.75pt; text-align: left; ddo-char-" &
    "set: 186"
            Me.Label1.Text = "Uzņēmuma / fiziskās personas nosaukums"
            Me.Label1.Top = 0.0!
            Me.Label1.Width = 1.417323!
            '
            'Label6
            '
            Me.Label6.Height = 0.2362204!
            Me.Label6.HyperLink = Nothing
            Me.Label6.Left = 0.7874016!
            Me.Label6.Name = "Label6"
            Me.Label6.Style = "font-family: Microsoft Sans Serif; font-size: 12pt; font-weight: bold; text-align" &
    ": center"
            Me.Label6.Text = "Kases izdevumu orderis Nr."
            Me.Label6.Top = 0.8661418!
            Me.Label6.Width = 4.330709!
            '
            'Label12
            '
            Me.Label12.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label12.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label12.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label12.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label12.Height = 0.2362204!
            Me.Label12.HyperLink = Nothing
            Me.Label12.Left = 4.88189!
            Me.Label12.Name = "Label12"
            Me.Label12.Style = "font-size: 9pt; text-align: center"
            Me.Label12.Text = "Summa"
            Me.Label12.Top = 1.181102!
            Me.Label12.Width = 0.7874015!
            '
            'Label13
            '
            Me.Label13.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label13.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label13.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label13.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label13.Height = 0.2362204!
            Me.Label13.HyperLink = Nothing
            Me.Label13.Left = 5.669292!
            Me.Label13.Name = "Label13"
            Me.Label13.Style = "font-size: 8.25pt; text-align: center"
            Me.Label13.Text = "Valūta"
            Me.Label13.Top = 1.181102!
            Me.Label13.Width = 0.3937008!
            '
            'Label14
            '
            Me.Label14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label14.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label14.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label14.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label14.Height = 0.2362204!
            Me.Label14.HyperLink = Nothing
            Me.Label14.Left = 0.0!
            Me.Label14.Name = "Label14"
            Me.Label14.Style = "text-align: center"
            Me.Label14.Text = "Saimniecisko darījumu konts"
            Me.Label14.Top = 1.181102!
            Me.Label14.Width = 2.677166!
            '
            'Label15
            '
            Me.Label15.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label15.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label15.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label15.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label15.Height = 0.2362204!
            Me.Label15.HyperLink = Nothing
            Me.Label15.Left = 2.677166!
            Me.Label15.Name = "Label15"
            Me.Label15.Style = "text-align: center"
            Me.Label15.Text = "PVN konts"
            Me.Label15.Top = 1.181102!
            Me.Label15.Width = 2.204725!
            '
            'Label23
            '
            Me.Label23.Height = 0.3149606!
            Me.Label23.HyperLink = Nothing
            Me.Label23.Left = 1.338583!
            Me.Label23.Name = "Label23"
            Me.Label23.Style = "font-size: 9.75pt; text-decoration: underline"
            Me.Label23.Text = "Label23"
            Me.Label23.Top = 0.0!
            Me.Label23.Width = 3.070866!
            '
            'Label24
            '
            Me.Label24.Height = 0.2362205!
            Me.Label24.HyperLink = Nothing
            Me.Label24.Left = 4.409449!
            Me.Label24.Name = "Label24"
            Me.Label24.Style = "text-align: right"
            Me.Label24.Text = "Reģistrācijas nr."
            Me.Label24.Top = 0.0!
            Me.Label24.Width = 1.023622!
            '
            'Label25
            '
            Me.Label25.Height = 0.2362205!
            Me.Label25.HyperLink = Nothing
            Me.Label25.Left = 4.409449!
            Me.Label25.Name = "Label25"
            Me.Label25.Style = "text-align: right"
            Me.Label25.Text = "PVN reģ. nr."
            Me.Label25.Top = 0.2362205!
            Me.Label25.Width = 1.023622!
            '
            'Label26
            '
            Me.Label26.Height = 0.2362205!
            Me.Label26.HyperLink = Nothing
            Me.Label26.Left = 5.511811!
            Me.Label26.Name = "Label26"
            Me.Label26.Style = "font-size: 9.75pt; text-decoration: underline"
            Me.Label26.Text = "Label26"
            Me.Label26.Top = 0.2362205!
            Me.Label26.Width = 1.338583!
            '
            'Label27
            '
            Me.Label27.Height = 0.3149606!
            Me.Label27.HyperLink = Nothing
            Me.Label27.Left = 0.0!
            Me.Label27.Name = "Label27"
            Me.Label27.Style = ""
            Me.Label27.Text = "Adrese"
            Me.Label27.Top = 0.3149606!
            Me.Label27.Width = 1.181102!
            '
            'Label4
            '
            Me.Label4.Height = 0.2362205!
            Me.Label4.HyperLink = Nothing
            Me.Label4.Left = 0.0!
            Me.Label4.Name = "Label4"
            Me.Label4.Style = ""
            Me.Label4.Text = "Datums"
            Me.Label4.Top = 0.6299213!
            Me.Label4.Width = 1.023622!
            '
            'Label28
            '
            Me.Label28.Height = 0.2362205!
            Me.Label28.HyperLink = Nothing
            Me.Label28.Left = 1.023622!
            Me.Label28.Name = "Label28"
            Me.Label28.Style = "font-size: 11.25pt; text-align: center; text-decoration: underline"
            Me.Label28.Text = "Label28"
            Me.Label28.Top = 0.6299213!
            Me.Label28.Width = 3.700788!
            '
            'Label44
            '
            Me.Label44.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label44.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label44.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label44.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label44.Height = 0.2362204!
            Me.Label44.HyperLink = Nothing
            Me.Label44.Left = 6.062993!
            Me.Label44.Name = "Label44"
            Me.Label44.Style = "font-size: 9pt; text-align: center"
            Me.Label44.Text = "Summa,"
            Me.Label44.Top = 1.181102!
            Me.Label44.Width = 0.7874014!
            '
            'Label7
            '
            Me.Label7.Height = 0.1574803!
            Me.Label7.HyperLink = Nothing
            Me.Label7.Left = 0.0!
            Me.Label7.Name = "Label7"
            Me.Label7.Style = ""
            Me.Label7.Text = "Summa :"
            Me.Label7.Top = 0.2362205!
            Me.Label7.Width = 1.181102!
            '
            'Label8
            '
            Me.Label8.Height = 0.1574803!
            Me.Label8.HyperLink = Nothing
            Me.Label8.Left = 0.8661418!
            Me.Label8.Name = "Label8"
            Me.Label8.Style = ""
            Me.Label8.Text = "Label8"
            Me.Label8.Top = 0.2362205!
            Me.Label8.Width = 5.984252!
            '
            'Label9
            '
            Me.Label9.Height = 0.1574803!
            Me.Label9.HyperLink = Nothing
            Me.Label9.Left = 0.0!
            Me.Label9.Name = "Label9"
            Me.Label9.Style = ""
            Me.Label9.Text = "Izsniegt :"
            Me.Label9.Top = 0.472441!
            Me.Label9.Width = 0.8661418!
            '
            'Label10
            '
            Me.Label10.Height = 0.1574803!
            Me.Label10.HyperLink = Nothing
            Me.Label10.Left = 0.0!
            Me.Label10.Name = "Label10"
            Me.Label10.Style = ""
            Me.Label10.Text = "Pamatojums"
            Me.Label10.Top = 0.7874016!
            Me.Label10.Width = 0.8661418!
            '
            'Label11
            '
            Me.Label11.Height = 0.1574803!
            Me.Label11.HyperLink = Nothing
            Me.Label11.Left = 0.0!
            Me.Label11.Name = "Label11"
            Me.Label11.Style = ""
            Me.Label11.Text = "Pielikumā"
            Me.Label11.Top = 1.102362!
            Me.Label11.Width = 0.8661418!
            '
            'Label19
            '
            Me.Label19.Height = 0.1574803!
            Me.Label19.HyperLink = Nothing
            Me.Label19.Left = 0.8661418!
            Me.Label19.Name = "Label19"
            Me.Label19.Style = ""
            Me.Label19.Text = "Label19"
            Me.Label19.Top = 0.472441!
            Me.Label19.Width = 3.700788!
            '
            'Label20
            '
            Me.Label20.Height = 0.3149606!
            Me.Label20.HyperLink = Nothing
            Me.Label20.Left = 0.8661418!
            Me.Label20.Name = "Label20"
            Me.Label20.Style = ""
            Me.Label20.Text = "Label20"
            Me.Label20.Top = 0.7874016!
            Me.Label20.Width = 5.984252!
            '
            'Label21
            '
            Me.Label21.Height = 0.1574803!
            Me.Label21.HyperLink = Nothing
            Me.Label21.Left = 0.8661418!
            Me.Label21.Name = "Label21"
            Me.Label21.Style = ""
            Me.Label21.Text = "Label21"
            Me.Label21.Top = 1.102362!
            Me.Label21.Width = 5.984252!
            '
            'ReportFooter1
            '
            Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label31, Me.Label30, Me.Line11, Me.TextBox4, Me.Label17, Me.Label19, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label7, Me.Label20, Me.Label21, Me.Line1, Me.Line2, Me.Label5, Me.Label29, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Label22, Me.Label34, Me.Label18, Me.Label35, Me.Label32, Me.Shape1, Me.Label36, Me.Label37, Me.Label38, Me.Line8, Me.Line7, Me.Label39, Me.Label40, Me.Label41, Me.Label42, Me.Label43, Me.TextBox7, Me.TextBox8})
            Me.ReportFooter1.Height = 3.09375!
            Me.ReportFooter1.Name = "ReportFooter1"
            '
            'Label31
            '
            Me.Label31.Height = 0.1574803!
            Me.Label31.HyperLink = Nothing
            Me.Label31.Left = 5.590551!
            Me.Label31.Name = "Label31"
            Me.Label31.Style = ""
            Me.Label31.Text = "Label31"
            Me.Label31.Top = 0.6299213!
            Me.Label31.Width = 1.259843!
            '
            'Label30
            '
            Me.Label30.Height = 0.1574803!
            Me.Label30.HyperLink = Nothing
            Me.Label30.Left = 5.590551!
            Me.Label30.Name = "Label30"
            Me.Label30.Style = ""
            Me.Label30.Text = "Label30"
            Me.Label30.Top = 0.472441!
            Me.Label30.Width = 1.259843!
            '
            'Line11
            '
            Me.Line11.Height = 0.0!
            Me.Line11.Left = 0.0!
            Me.Line11.LineWeight = 1.0!
            Me.Line11.Name = "Line11"
            Me.Line11.Top = 0.0!
            Me.Line11.Width = 6.850394!
            Me.Line11.X1 = 6.850394!
            Me.Line11.X2 = 0.0!
            Me.Line11.Y1 = 0.0!
            Me.Line11.Y2 = 0.0!
            '
            'TextBox4
            '
            Me.TextBox4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox4.DataField = "3"
            Me.TextBox4.Height = 0.2362205!
            Me.TextBox4.Left = 4.88189!
            Me.TextBox4.Name = "TextBox4"
            Me.TextBox4.OutputFormat = resources.GetString("TextBox4.OutputFormat")
            Me.TextBox4.Style = "font-size: 9.75pt; text-align: right"
            Me.TextBox4.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
            Me.TextBox4.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
            Me.TextBox4.Text = "3"
            Me.TextBox4.Top = 0.0!
            Me.TextBox4.Width = 0.7874015!
            '
            'Label17
            '
            Me.Label17.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label17.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label17.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label17.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Label17.Height = 0.2362205!
            Me.Label17.HyperLink = Nothing
            Me.Label17.Left = 3.464567!
            Me.Label17.Name = "Label17"
            Me.Label17.Style = "font-size: 9.75pt; text-align: center"
            Me.Label17.Text = "Kopā:"
            Me.Label17.Top = 0.0!
            Me.Label17.Width = 0.6299213!
            '
            'Line1
            '
            Me.Line1.Height = 0.0!
            Me.Line1.Left = 0.8661418!
            Me.Line1.LineWeight = 1.0!
            Me.Line1.Name = "Line1"
            Me.Line1.Top = 0.3937008!
            Me.Line1.Width = 5.984252!
            Me.Line1.X1 = 0.8661418!
            Me.Line1.X2 = 6.850394!
            Me.Line1.Y1 = 0.3937008!
            Me.Line1.Y2 = 0.3937008!
            '
            'Line2
            '
            Me.Line2.Height = 0.0!
            Me.Line2.Left = 0.8661418!
            Me.Line2.LineWeight = 1.0!
            Me.Line2.Name = "Line2"
            Me.Line2.Top = 0.6299213!
            Me.Line2.Width = 3.779527!
            Me.Line2.X1 = 0.8661418!
            Me.Line2.X2 = 4.645669!
            Me.Line2.Y1 = 0.6299213!
            Me.Line2.Y2 = 0.6299213!
            '
            'Label5
            '
            Me.Label5.Height = 0.1574803!
            Me.Label5.HyperLink = Nothing
            Me.Label5.Left = 4.645669!
            Me.Label5.Name = "Label5"
            Me.Label5.Style = "font-size: 9pt"
            Me.Label5.Text = "Personas kods"
            Me.Label5.Top = 0.472441!
            Me.Label5.Width = 0.9448821!
            '
            'Label29
            '
            Me.Label29.Height = 0.1574803!
            Me.Label29.HyperLink = Nothing
            Me.Label29.Left = 4.645669!
            Me.Label29.Name = "Label29"
            Me.Label29.Style = ""
            Me.Label29.Text = "PVN reģ.Nr."
            Me.Label29.Top = 0.6299213!
            Me.Label29.Width = 0.9448821!
            '
            'Line3
            '
            Me.Line3.Height = 0.0!
            Me.Line3.Left = 5.511811!
            Me.Line3.LineWeight = 1.0!
            Me.Line3.Name = "Line3"
            Me.Line3.Top = 0.6299213!
            Me.Line3.Width = 1.338583!
            Me.Line3.X1 = 5.511811!
            Me.Line3.X2 = 6.850394!
            Me.Line3.Y1 = 0.6299213!
            Me.Line3.Y2 = 0.6299213!
            '
            'Line4
            '
            Me.Line4.Height = 0.0!
            Me.Line4.Left = 5.511811!
            Me.Line4.LineWeight = 1.0!
            Me.Line4.Name = "Line4"
            Me.Line4.Top = 0.7874016!
            Me.Line4.Width = 1.338583!
            Me.Line4.X1 = 5.511811!
            Me.Line4.X2 = 6.850394!
            Me.Line4.Y1 = 0.7874016!
            Me.Line4.Y2 = 0.7874016!
            '
            'Line5
            '
            Me.Line5.Height = 0.0!
            Me.Line5.Left = 0.8661418!
            Me.Line5.LineWeight = 1.0!
            Me.Line5.Name = "Line5"
            Me.Line5.Top = 1.259843!
            Me.Line5.Width = 5.984252!
            Me.Line5.X1 = 0.8661418!
            Me.Line5.X2 = 6.850394!
            Me.Line5.Y1 = 1.259843!
            Me.Line5.Y2 = 1.259843!
            '
            'Line6
            '
            Me.Line6.Height = 0.0!
            Me.Line6.Left = 0.8661418!
            Me.Line6.LineWeight = 1.0!
            Me.Line6.Name = "Line6"
            Me.Line6.Top = 0.9448819!
            Me.Line6.Width = 5.984252!
            Me.Line6.X1 = 0.8661418!
            Me.Line6.X2 = 6.850394!
            Me.Line6.Y1 = 0.9448819!
            Me.Line6.Y2 = 0.9448819!
            '
            'Label34
            '
            Me.Label34.Height = 0.1574803!
            Me.Label34.HyperLink = Nothing
            Me.Label34.Left = 1.102362!
            Me.Label34.Name = "Label34"
            Me.Label34.Style = "font-size: 8.25pt"
            Me.Label34.Text = "(vadītāja vai pilnvarotās personas paraksts)"
            Me.Label34.Top = 1.496063!
            Me.Label34.Width = 2.283465!
            '
            'Label18
            '
            Me.Label18.Height = 0.2362205!
            Me.Label18.HyperLink = Nothing
            Me.Label18.Left = 0.2362205!
            Me.Label18.Name = "Label18"
            Me.Label18.Style = ""
            Me.Label18.Text = "Atļauju izsniegt :_________________________"
            Me.Label18.Top = 1.338583!
            Me.Label18.Width = 3.149606!
            '
            'Label35
            '
            Me.Label35.Height = 0.1574803!
            Me.Label35.HyperLink = Nothing
            Me.Label35.Left = 4.173229!
            Me.Label35.Name = "Label35"
            Me.Label35.Style = "font-size: 8.25pt"
            Me.Label35.Text = "(Grāmatveža paraksts)"
            Me.Label35.Top = 1.496063!
            Me.Label35.Width = 2.047244!
            '
            'Label32
            '
            Me.Label32.Height = 0.2362205!
            Me.Label32.HyperLink = Nothing
            Me.Label32.Left = 3.385827!
            Me.Label32.Name = "Label32"
            Me.Label32.Style = ""
            Me.Label32.Text = "Grāmatvedis :_________________"
            Me.Label32.Top = 1.338583!
            Me.Label32.Width = 2.913386!
            '
            'Shape1
            '
            Me.Shape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            Me.Shape1.Height = 0.7086615!
            Me.Shape1.Left = 0.0!
            Me.Shape1.LineColor = System.Drawing.Color.White
            Me.Shape1.Name = "Shape1"
            Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
            Me.Shape1.Top = 1.653543!
            Me.Shape1.Width = 6.850394!
            '
            'Label36
            '
            Me.Label36.Height = 0.1574804!
            Me.Label36.HyperLink = Nothing
            Me.Label36.Left = 0.0!
            Me.Label36.Name = "Label36"
            Me.Label36.Style = "font-size: 9pt"
            Me.Label36.Text = "Naudas saņēmēja pašrocīgs apliecinājums:"
            Me.Label36.Top = 1.653543!
            Me.Label36.Width = 2.913386!
            '
            'Label37
            '
            Me.Label37.Height = 0.1979167!
            Me.Label37.HyperLink = Nothing
            Me.Label37.Left = 0.0!
            Me.Label37.Name = "Label37"
            Me.Label37.Style = ""
            Me.Label37.Text = "Saņēmu :"
            Me.Label37.Top = 1.889764!
            Me.Label37.Width = 1.0!
            '
            'Label38
            '
            Me.Label38.Height = 0.1574804!
            Me.Label38.HyperLink = Nothing
            Me.Label38.Left = 1.023622!
            Me.Label38.Name = "Label38"
            Me.Label38.Style = "font-size: 8.25pt"
            Me.Label38.Text = "(Naudas summa jānorāda ar cipariem un vārdiem)"
            Me.Label38.Top = 2.047244!
            Me.Label38.Width = 3.543307!
            '
            'Line8
            '
            Me.Line8.Height = 0.0!
            Me.Line8.Left = 1.417323!
            Me.Line8.LineWeight = 1.0!
            Me.Line8.Name = "Line8"
            Me.Line8.Top = 2.047244!
            Me.Line8.Width = 5.354331!
            Me.Line8.X1 = 1.417323!
            Me.Line8.X2 = 6.771654!
            Me.Line8.Y1 = 2.047244!
            Me.Line8.Y2 = 2.047244!
            '
            'Line7
            '
            Me.Line7.Height = 0.0!
            Me.Line7.Left = 0.6299213!
            Me.Line7.LineWeight = 1.0!
            Me.Line7.Name = "Line7"
            Me.Line7.Top = 2.047244!
            Me.Line7.Width = 0.7086617!
            Me.Line7.X1 = 0.6299213!
            Me.Line7.X2 = 1.338583!
            Me.Line7.Y1 = 2.047244!
            Me.Line7.Y2 = 2.047244!
            '
            'Label39
            '
            Me.Label39.Height = 0.2362205!
            Me.Label39.HyperLink = Nothing
            Me.Label39.Left = 0.0!
            Me.Label39.Name = "Label39"
            Me.Label39.Style = ""
            Me.Label39.Text = "Saņemšanas datums: 20____.gada ___ _____________"
            Me.Label39.Top = 2.204725!
            Me.Label39.Width = 4.015748!
            '
            'Label40
            '
            Me.Label40.Height = 0.2362205!
            Me.Label40.HyperLink = Nothing
            Me.Label40.Left = 4.015748!
            Me.Label40.Name = "Label40"
            Me.Label40.Style = ""
            Me.Label40.Text = "Saņēmēja paraksts: ___________________"
            Me.Label40.Top = 2.204725!
            Me.Label40.Width = 2.834646!
            '
            'Label41
            '
            Me.Label41.Height = 0.2362204!
            Me.Label41.HyperLink = Nothing
            Me.Label41.Left = 0.0!
            Me.Label41.Name = "Label41"
            Me.Label41.Style = "font-size: 9pt"
            Me.Label41.Text = "Uzrādīta personu apliecinošā dok.dati :"
            Me.Label41.Top = 2.440945!
            Me.Label41.Width = 2.283465!
            '
            'Label42
            '
            Me.Label42.Height = 0.1574803!
            Me.Label42.HyperLink = Nothing
            Me.Label42.Left = 2.283465!
            Me.Label42.Name = "Label42"
            Me.Label42.Style = "font-size: 9pt"
            Me.Label42.Text = "Label42"
            Me.Label42.Top = 2.440945!
            Me.Label42.Width = 4.566929!
            '
            'Label43
            '
            Me.Label43.Height = 0.2362206!
            Me.Label43.HyperLink = Nothing
            Me.Label43.Left = 1.653543!
            Me.Label43.Name = "Label43"
            Me.Label43.Style = ""
            Me.Label43.Text = "Naudu izmaksāja - kasiera paraksts : ________________"
            Me.Label43.Top = 2.677165!
            Me.Label43.Width = 4.566929!
            '
            'TextBox7
            '
            Me.TextBox7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox7.Height = 0.2362205!
            Me.TextBox7.Left = 5.669292!
            Me.TextBox7.Name = "TextBox7"
            Me.TextBox7.OutputFormat = resources.GetString("TextBox7.OutputFormat")
            Me.TextBox7.Style = "font-size: 9.75pt; text-align: center"
            Me.TextBox7.Text = "Valuta"
            Me.TextBox7.Top = 0.0!
            Me.TextBox7.Width = 0.3937004!
            '
            'TextBox8
            '
            Me.TextBox8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.TextBox8.DataField = "SummaLVL"
            Me.TextBox8.Height = 0.2362205!
            Me.TextBox8.Left = 6.062993!
            Me.TextBox8.Name = "TextBox8"
            Me.TextBox8.OutputFormat = resources.GetString("TextBox8.OutputFormat")
            Me.TextBox8.Style = "font-size: 9.75pt; text-align: right"
            Me.TextBox8.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
            Me.TextBox8.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
            Me.TextBox8.Text = "SummaLVL"
            Me.TextBox8.Top = 0.0!
            Me.TextBox8.Width = 0.7874014!
            '
            'arkasesizdevord
            '
            Me.MasterReport = False
            Me.MaxPages = 100
            Me.PageSettings.Margins.Bottom = 0.5!
            Me.PageSettings.Margins.Left = 0.5905512!
            Me.PageSettings.Margins.Right = 0.5!
            Me.PageSettings.Margins.Top = 0.5!
            Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
            Me.PageSettings.PaperHeight = 11.0!
            Me.PageSettings.PaperWidth = 8.5!
            Me.PrintWidth = 6.877707!
            Me.ScriptLanguage = "VB.NET"
            Me.Sections.Add(Me.ReportHeader1)
            Me.Sections.Add(Me.Detail1)
            Me.Sections.Add(Me.ReportFooter1)
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; " &
                        "color: Black; font-family: ""Microsoft Sans Serif""; ddo-char-set: 186", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ddo-char-set: 186", "Heading1", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; font-style: italic; font-family: ""Microsoft Sans S" &
                        "erif""; ddo-char-set: 186", "Heading2", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ddo-char-set: 186", "Heading3", "Normal"))
            CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label44, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label42, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label43, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' The detail section repeats once for each FetchData call that does not set EOF. Its height of
    ''' 0.16 inch fits one row of 0.157-inch text boxes.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Bound to field "1", which FetchData fills from the text of grid column "1". Its left edge
    ''' and width of 2.68 match the Label14 column header above it.
    ''' </summary>
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Bound to field "2", filled from the text of grid column "2". It sits under the Label15
    ''' column header.
    ''' </summary>
    Friend WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Bound to field "3", which takes the Value of the grid's SummaValutaa cell. It is
    ''' right-aligned under Label12, and TextBox4 in the footer totals the same field.
    ''' </summary>
    Friend WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A rule across the full 6.85-inch print width at the top of each detail line. It is drawn
    ''' from X1 6.85 back to X2 0.
    ''' </summary>
    Friend WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Printed once before the first detail line. It holds the company block and the column
    ''' headers.
    ''' </summary>
    Friend WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    ''' <summary>
    ''' DataInitialize replaces the designer text with street, city and postal code, joined by ", ".
    ''' </summary>
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Shows GetAtslega("NMR"), placed beside the Label24 caption at the same top.
    ''' </summary>
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The designer text is overwritten with the order number and frmizdevieraksts.TextBox2 text
    ''' appended.
    ''' </summary>
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Filled with the amount in figures, in words and in minor units, all taken from
    ''' frmizdevieraksts.Label7.Tag.
    ''' </summary>
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Shows the text of the selected ComboBox2 entry. The ItemData of that same selection is the
    ''' key for the Klients lookup.
    ''' </summary>
    Friend WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Printed once after the last detail line. Because TextBox4 and TextBox8 use
    ''' SummaryRunning.All, they show totals over every row here.
    ''' </summary>
    Friend WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Placed in the footer at top 2.91 inch. DataInitialize sets it to the WelvadexVersija result.
    ''' </summary>
    Friend WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' A running subtotal of field "3" over the whole report. Its designer text "3" is replaced by
    ''' the sum at run time.
    ''' </summary>
    Friend WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Holds the client's PVN value from the Klients row. If no row matches, it keeps its designer
    ''' text.
    ''' </summary>
    Friend WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Holds the client's Nmr value from the Klients row, printed beside the Label5 caption.
    ''' </summary>
    Friend WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label41 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Holds the client's Dokuments value, next to the Label41 caption about the identity document.
    ''' </summary>
    Friend WithEvents Label42 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label43 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Bound to Valutaskods. FetchData gives this field the same form label text on every row.
    ''' </summary>
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Bound to SummaLVL, which takes the text of grid column "0". TextBox8 totals the same field
    ''' in the footer.
    ''' </summary>
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The column header. DataInitialize appends BilancesValuta to "Summa,".
    ''' </summary>
    Private WithEvents Label44 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Has no DataField. Its text is copied from frmizdevieraksts.Label12, the same source as the
    ''' Valutaskods field in each detail line.
    ''' </summary>
    Private WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The footer total of SummaLVL, using the same running subtotal setup as TextBox4.
    ''' </summary>
    Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Runs once before any FetchData call. It fills the header and footer labels from the settings
    ''' and from frmizdevieraksts, and registers the field names that FetchData writes and the text
    ''' boxes bind to by DataField. Label8 spells out the amount from Label7.Tag. For 12.34 it reads
    ''' "(12.34 EUR) &lt;LsTx words&gt; EUR 34 cents(i)", where 34 = (12.34 - 12) * 100.
    ''' </summary>
    Private Sub arkasesizdevord_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo ErrorHandler

20:     Dim cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
30:     Dim cmd As New VistaDBCommand("", cnn)

40:

120:     PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait


130:     Label23.Text = GetAtslega("Company")


140:     Label2.Text = GetAtslega("NMR")


141:     Label3.Text = GetAtslega("Iela") & ", " & GetAtslega("pilseta") & ", " & GetAtslega("pastsid")


142:      Label26.Text = GetAtslega("PVN")

150:    Label22.Text = WelvadexVersija()


160:     Label19.Text = frmizdevieraksts.ComboBox2.Text


170:     Label6.Text = "Kases izdevumu orderis Nr." & frmizdevieraksts.TextBox1.Text & "  " & frmizdevieraksts.TextBox2.Text


180:     Label28.Text = frmizdevieraksts.DateTimePicker1.Value.Year & ".gada " & frmizdevieraksts.DateTimePicker1.Value.Day & "." & Menesis(frmizdevieraksts.DateTimePicker1.Value.Month)


190:     Label20.Text = frmizdevieraksts.TextBox3.Text


200:     Label21.Text = frmizdevieraksts.TextBox5.Text


210:   Label8.Text = "(" & CDec(frmizdevieraksts.Label7.Tag).ToString("0.00") & " " & BilancesValuta & ") " & _
        LsTx(CDec(frmizdevieraksts.Label7.Tag)) & " " & BilancesValuta & " " & ((CDec(frmizdevieraksts.Label7.Tag) - Int(CDec(frmizdevieraksts.Label7.Tag))) * 100).ToString("0") & " " & IIf(BilancesValuta = "EUR", "cents(i)", "santīms(i)")


300: Me.Fields.Add("1")


310: Me.Fields.Add("2")


320: Me.Fields.Add("3")


330: Me.Fields.Add("SummaLVL")


340: Me.Fields.Add("Valutaskods")


400:    cnn.Open()


410:    cmd.CommandText = "SELECT * FROM Klients WHERE KlientsID = @KlientsID"
        ' The key is the ItemData of the selected entry, not its text. The combo must therefore
        ' carry client IDs. If no row matches, Label30, Label31 and Label42 keep their designer
        ' text.
        cmd.Parameters.AddWithValue("@KlientsID", VB6.GetItemData(frmizdevieraksts.ComboBox2, frmizdevieraksts.ComboBox2.SelectedIndex))
        ' The reader is declared here with the other locals so the error handler can reach it. It
        ' stays Nothing if the failure occurs before ExecuteReader.
        Dim CntrDR As VistaDBDataReader
420:    CntrDR = cmd.ExecuteReader
430:    If CntrDR.HasRows Then
440:     CntrDR.Read()
450:      Label30.Text = CntrDR("Nmr").ToString()
460:      Label31.Text = CntrDR("PVN").ToString()
461:      Label42.Text = CntrDR("Dokuments").ToString()
470:   End If
480:   CntrDR.Close()
490:    cmd.Dispose()
500:    cnn.Close()
510:    cnn.Dispose()

600:      TextBox7.Text = frmizdevieraksts.Label12.Text
          ' The footer currency cell and this header both come from the form, so they match the
          ' Valutaskods value given to every detail line.
          Label44.Text = "Summa," & BilancesValuta

8080:   Exit Sub

' Erl reports the nearest numbered label, so statements without a number are reported under the
' line above them. After logging, the sub returns and the report goes on with whatever was set
' before the failure.
ErrorHandler:
9020:    Kluda(Me.Name, "DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9030:    Err.Clear()
         ' The reader is closed only if it was created. A failure while opening the connection or
         ' building the command leaves it Nothing.
         If CntrDR IsNot Nothing Then CntrDR.Close()
         ' The command and connection are released here as well, since the failure may have
         ' skipped the normal close and dispose steps in the main path.
         cmd.Dispose()
         cnn.Dispose()
    End Sub

    ''' <summary>
    ''' Index of the next grid row to hand to the report. It starts at 0 and is only ever increased,
    ''' so one instance walks the grid once.
    ''' </summary>
    Dim armg As Integer
    ''' <summary>
    ''' Each call supplies one grid row. For a grid of 3 rows, the calls with armg 0, 1 and 2 fill
    ''' the fields and the fourth call sets EOF. An empty grid ends on the first call with no detail
    ''' lines. Field "3" takes the cell Value rather than its Text, and TextBox4 sums that field
    ''' over the whole report.
    ''' </summary>
    Private Sub arkasesizdevord_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo ErrorHandler

20:

30:     eArgs.EOF = False


40:      If armg > frmizdevieraksts.IGrid1.Rows.Count - 1 Then

50:         eArgs.EOF = True

60:        Exit Sub

90:    End If


100:      Me.Fields("3").Value = frmizdevieraksts.IGrid1.Cells(armg, "SummaValutaa").Value


110:        Me.Fields("1").Value = frmizdevieraksts.IGrid1.Cells(armg, "1").Text


120:       Me.Fields("2").Value = frmizdevieraksts.IGrid1.Cells(armg, "2").Text


130:       Me.Fields("Valutaskods").Value = frmizdevieraksts.Label12.Text


140:     Me.Fields("SummaLVL").Value = frmizdevieraksts.IGrid1.Cells(armg, "0").Text


220:        armg = armg + 1


8080:   Exit Sub


' This logs the failing line through Erl and clears the error, and ends the data.
ErrorHandler:
9020:    Kluda(Me.Name, "FetchData", Erl, Err.Number, Err.Source, Err.Description)
9030:    Err.Clear()
9040:    eArgs.EOF = True
    End Sub

End Class
