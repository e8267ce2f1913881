Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports Microsoft.VisualBasic.Compatibility
Imports VistaDB.Provider

''' <summary>
''' Prints one employee's yearly card of state social insurance contributions as an unbound
''' ActiveReports section report. DataInitialize reads the selected employee and year from grids on
''' frmalguatskaites and fills the header labels. It lists that year's events into three
''' side-by-side labels, declares fields "1" to "8" and leaves a monthly payroll reader open.
''' FetchData turns each monthly row into one detail line, the footer boxes total or average those
''' fields, and ReportEnd closes the reader and connection. The connection, command and reader
''' fields carry state across these handlers, so the order DataInitialize, then the FetchData calls,
''' then ReportEnd is required.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class aralgusaraksts6
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The connection and command are shared by DataInitialize, FetchData and ReportEnd, and the
    ''' connection stays open while the report runs.
    ''' </summary>
    Dim cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
    ''' <summary>
    ''' Created with empty text. DataInitialize sets CommandText before each ExecuteReader, so the
    ''' events query and then the monthly query both run on this one object.
    ''' </summary>
    Dim cmd As New VistaDBCommand("", cnn)
    ''' <summary>
    ''' Reused for two queries in turn. The events reader is closed before the monthly reader is
    ''' opened on the same command.
    ''' </summary>
    Dim dread As VistaDBDataReader

#Region " ActiveReport Designer generated code "

    ''' <summary>
    ''' DataField values on these controls must match the field names added in DataInitialize ("1"
    ''' to "8"). Otherwise the detail and footer totals stay empty.
    ''' </summary>
    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Footer grand total of field "7", the monthly Socnem value. SummaryRunning.All keeps the sum
    ''' across the whole report, so months of 100 and 120 total 220.
    ''' </summary>
    Friend WithEvents Field10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Bound to field "3", the combined rate, but unlike its footer neighbours it has no summary
    ''' type or summary function set.
    ''' </summary>
    Friend WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Uses Avg rather than a sum because field "4" holds a rate. Months at 10.5 and 11 give 10.75,
    ''' where a sum would give 21.5.
    ''' </summary>
    Friend WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Averages field "5", the employer rate, in the same way as TextBox4.
    ''' </summary>
    Friend WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer grand total of field "8", the monthly Socdev value. It has the same left edge and
    ''' width as TextBox1 in the detail section, so the total lines up under that column.
    ''' </summary>
    Friend WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Builds the section layout through InitializeComponent. No data is read until the engine
    ''' raises DataInitialize.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Required by the ActiveReports Designer
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The connection is not released here. ReportEnd closes and disposes it.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the ActiveReports Designer
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(aralgusaraksts6))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Field10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field2, Me.Field5, Me.Field6, Me.Field7, Me.Field8, Me.Field9, Me.TextBox1, Me.Field1, Me.Line1})
        Me.Detail.Height = 0.15625!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'Field2
        '
        Me.Field2.CanShrink = True
        Me.Field2.DataField = "2"
        Me.Field2.Height = 0.1574803!
        Me.Field2.Left = 1.102362!
        Me.Field2.Name = "Field2"
        Me.Field2.OutputFormat = resources.GetString("Field2.OutputFormat")
        Me.Field2.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field2.Text = "2"
        Me.Field2.Top = 0.0!
        Me.Field2.Width = 0.7086614!
        '
        'Field5
        '
        Me.Field5.DataField = "3"
        Me.Field5.Height = 0.1574803!
        Me.Field5.Left = 1.811024!
        Me.Field5.Name = "Field5"
        Me.Field5.OutputFormat = resources.GetString("Field5.OutputFormat")
        Me.Field5.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field5.Text = "3"
        Me.Field5.Top = 0.0!
        Me.Field5.Width = 0.8661417!
        '
        'Field6
        '
        Me.Field6.DataField = "4"
        Me.Field6.Height = 0.1574803!
        Me.Field6.Left = 2.677165!
        Me.Field6.Name = "Field6"
        Me.Field6.OutputFormat = resources.GetString("Field6.OutputFormat")
        Me.Field6.Style = "font-size: 8.5pt; text-align: center; ddo-char-set: 186"
        Me.Field6.Text = "4"
        Me.Field6.Top = 0.0!
        Me.Field6.Width = 0.8661418!
        '
        'Field7
        '
        Me.Field7.DataField = "5"
        Me.Field7.Height = 0.1574803!
        Me.Field7.Left = 3.543307!
        Me.Field7.Name = "Field7"
        Me.Field7.OutputFormat = resources.GetString("Field7.OutputFormat")
        Me.Field7.Style = "font-size: 8.5pt; text-align: center; ddo-char-set: 186"
        Me.Field7.Text = "5"
        Me.Field7.Top = 0.0!
        Me.Field7.Width = 0.8661416!
        '
        'Field8
        '
        Me.Field8.DataField = "6"
        Me.Field8.Height = 0.1574803!
        Me.Field8.Left = 4.409449!
        Me.Field8.Name = "Field8"
        Me.Field8.OutputFormat = resources.GetString("Field8.OutputFormat")
        Me.Field8.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field8.Text = "6"
        Me.Field8.Top = 0.0!
        Me.Field8.Width = 0.7874016!
        '
        'Field9
        '
        Me.Field9.DataField = "7"
        Me.Field9.Height = 0.1574803!
        Me.Field9.Left = 5.19685!
        Me.Field9.Name = "Field9"
        Me.Field9.OutputFormat = resources.GetString("Field9.OutputFormat")
        Me.Field9.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Field9.Text = "7"
        Me.Field9.Top = 0.0!
        Me.Field9.Width = 0.944882!
        '
        'TextBox1
        '
        Me.TextBox1.DataField = "8"
        Me.TextBox1.Height = 0.1574803!
        Me.TextBox1.Left = 6.141733!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
        Me.TextBox1.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 1"
        Me.TextBox1.Text = "8"
        Me.TextBox1.Top = 0.0!
        Me.TextBox1.Width = 0.9448819!
        '
        'Field1
        '
        Me.Field1.CanShrink = True
        Me.Field1.DataField = "1"
        Me.Field1.Height = 0.1574803!
        Me.Field1.Left = 0.0!
        Me.Field1.Name = "Field1"
        Me.Field1.OutputFormat = resources.GetString("Field1.OutputFormat")
        Me.Field1.Style = "font-size: 8.5pt; text-align: center; ddo-char-set: 186"
        Me.Field1.Text = "1"
        Me.Field1.Top = 0.0!
        Me.Field1.Width = 1.102362!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Width = 7.086805!
        Me.Line1.X1 = 7.086805!
        Me.Line1.X2 = 0.0!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label6, Me.Label8, Me.Label9, Me.Label10, Me.Label15, Me.Label17, Me.Label11, Me.Label33, Me.Label7, Me.Label12, Me.Label13, Me.Label14, Me.Label16, Me.Label23, Me.Line2, Me.Line3, Me.Line4, Me.Label24})
        Me.ReportHeader.Height = 3.1875!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Label6
        '
        Me.Label6.Height = 0.2362204!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 1.181102!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; ddo-char-set: 186"
        Me.Label6.Text = "1.Ziņas par darba ņēmēju"
        Me.Label6.Top = 0.8661418!
        Me.Label6.Width = 4.72441!
        '
        'Label8
        '
        Me.Label8.Height = 0.1574803!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Label8.Text = "Darba devēja nosaukums vai vārds un uzvārds"
        Me.Label8.Top = 0.2362205!
        Me.Label8.Width = 2.755905!
        '
        'Label9
        '
        Me.Label9.Height = 0.1574803!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.1574803!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Label9.Text = "Personas vārds, Uzvārds"
        Me.Label9.Top = 0.3937008!
        Me.Label9.Width = 2.598425!
        '
        'Label10
        '
        Me.Label10.Height = 0.1574803!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.1574803!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Label10.Text = "personas kods vai nodokļu maks.numurs"
        Me.Label10.Top = 0.5511811!
        Me.Label10.Width = 2.598425!
        '
        'Label15
        '
        Me.Label15.Height = 0.1574803!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 2.834646!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-size: 8.5pt; ddo-char-set: 186"
        Me.Label15.Text = "Label15"
        Me.Label15.Top = 0.2362205!
        Me.Label15.Width = 4.251969!
        '
        'Label17
        '
        Me.Label17.Height = 0.1574803!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 2.834646!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 8.5pt; ddo-char-set: 186"
        Me.Label17.Text = "Label17"
        Me.Label17.Top = 0.3937008!
        Me.Label17.Width = 4.251969!
        '
        'Label11
        '
        Me.Label11.Height = 0.1574803!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.0!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 11.25pt; text-align: center; ddo-char-set: 186"
        Me.Label11.Text = "Darba ņēmēja valsts sociālās apdrošināšanas obligāto iemaksu uzskaites kartīte"
        Me.Label11.Top = 0.0!
        Me.Label11.Width = 7.086615!
        '
        'Label33
        '
        Me.Label33.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label33.Height = 0.1574803!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 2.362205!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-size: 9.75pt; text-align: center; ddo-char-set: 186"
        Me.Label33.Text = "Ziņu kods un atšifrējums"
        Me.Label33.Top = 1.102362!
        Me.Label33.Width = 4.72441!
        '
        'Label7
        '
        Me.Label7.Height = 0.1574803!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 2.834646!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 8.25pt; ddo-char-set: 186"
        Me.Label7.Text = "Label7"
        Me.Label7.Top = 0.5511811!
        Me.Label7.Width = 4.251969!
        '
        'Label12
        '
        Me.Label12.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Height = 0.1574803!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.0!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = ""
        Me.Label12.Text = "Datums"
        Me.Label12.Top = 1.102362!
        Me.Label12.Width = 0.8661418!
        '
        'Label13
        '
        Me.Label13.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Height = 0.1574803!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.8661418!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = ""
        Me.Label13.Text = "Dokuments"
        Me.Label13.Top = 1.102362!
        Me.Label13.Width = 1.496063!
        '
        'Label14
        '
        Me.Label14.Height = 1.417323!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.0!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 8.25pt; ddo-char-set: 186"
        Me.Label14.Text = "Label14"
        Me.Label14.Top = 1.259843!
        Me.Label14.Width = 0.8661418!
        '
        'Label16
        '
        Me.Label16.Height = 1.417323!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0.8661418!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-size: 8.25pt; ddo-char-set: 186"
        Me.Label16.Text = "Label16"
        Me.Label16.Top = 1.259843!
        Me.Label16.Width = 1.496063!
        '
        'Label23
        '
        Me.Label23.Height = 1.417323!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 2.362205!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-size: 8.25pt; ddo-char-set: 186"
        Me.Label23.Text = "Label23"
        Me.Label23.Top = 1.259843!
        Me.Label23.Width = 4.72441!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 2.755905!
        Me.Line2.Width = 7.086615!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 7.086615!
        Me.Line2.Y1 = 2.755905!
        Me.Line2.Y2 = 2.755905!
        '
        'Line3
        '
        Me.Line3.Height = 1.496062!
        Me.Line3.Left = 7.086615!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.259843!
        Me.Line3.Width = 0.0!
        Me.Line3.X1 = 7.086615!
        Me.Line3.X2 = 7.086615!
        Me.Line3.Y1 = 2.755905!
        Me.Line3.Y2 = 1.259843!
        '
        'Line4
        '
        Me.Line4.Height = 1.496062!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.259843!
        Me.Line4.Width = 0.0!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 0.0!
        Me.Line4.Y1 = 1.259843!
        Me.Line4.Y2 = 2.755905!
        '
        'Label24
        '
        Me.Label24.Height = 0.2362204!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 1.181102!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-size: 9.75pt; font-weight: bold; ddo-char-set: 186"
        Me.Label24.Text = "2.Valsts sociālās apdrošināšanas obligāto iemaksu aprēķins"
        Me.Label24.Top = 2.913386!
        Me.Label24.Width = 4.72441!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line7, Me.Label25, Me.Field10, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7})
        Me.ReportFooter.Height = 0.1875!
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.0!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.0!
        Me.Line7.Width = 7.086805!
        Me.Line7.X1 = 0.0!
        Me.Line7.X2 = 7.086805!
        Me.Line7.Y1 = 0.0!
        Me.Line7.Y2 = 0.0!
        '
        'Label25
        '
        Me.Label25.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label25.Height = 0.1574803!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 0.0!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-size: 9pt; text-align: right; ddo-char-set: 186"
        Me.Label25.Text = "kopā:"
        Me.Label25.Top = 0.0!
        Me.Label25.Width = 1.102362!
        '
        'Field10
        '
        Me.Field10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Field10.DataField = "7"
        Me.Field10.Height = 0.1574803!
        Me.Field10.Left = 5.19685!
        Me.Field10.Name = "Field10"
        Me.Field10.OutputFormat = resources.GetString("Field10.OutputFormat")
        Me.Field10.Style = "font-size: 9pt; text-align: right; ddo-char-set: 186"
        Me.Field10.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Field10.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.Field10.Text = "7"
        Me.Field10.Top = 0.0!
        Me.Field10.Width = 0.944882!
        '
        'TextBox2
        '
        Me.TextBox2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.DataField = "2"
        Me.TextBox2.Height = 0.1574803!
        Me.TextBox2.Left = 1.102362!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = resources.GetString("TextBox2.OutputFormat")
        Me.TextBox2.Style = "font-size: 9pt; text-align: right; ddo-char-set: 186"
        Me.TextBox2.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.TextBox2.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.TextBox2.Text = "2"
        Me.TextBox2.Top = 0.0!
        Me.TextBox2.Width = 0.7086614!
        '
        'TextBox3
        '
        Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.DataField = "3"
        Me.TextBox3.Height = 0.1574803!
        Me.TextBox3.Left = 1.811024!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = resources.GetString("TextBox3.OutputFormat")
        Me.TextBox3.Style = "font-size: 9pt; text-align: right; ddo-char-set: 186"
        Me.TextBox3.Text = "3"
        Me.TextBox3.Top = 0.0!
        Me.TextBox3.Width = 0.8661417!
        '
        'TextBox4
        '
        Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.DataField = "4"
        Me.TextBox4.Height = 0.1574803!
        Me.TextBox4.Left = 2.677165!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = resources.GetString("TextBox4.OutputFormat")
        Me.TextBox4.Style = "font-size: 9pt; text-align: center; ddo-char-set: 186"
        Me.TextBox4.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Avg
        Me.TextBox4.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.TextBox4.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.TextBox4.Text = "4"
        Me.TextBox4.Top = 0.0!
        Me.TextBox4.Width = 0.8661418!
        '
        'TextBox5
        '
        Me.TextBox5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.DataField = "5"
        Me.TextBox5.Height = 0.1574803!
        Me.TextBox5.Left = 3.543307!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = resources.GetString("TextBox5.OutputFormat")
        Me.TextBox5.Style = "font-size: 9pt; text-align: center; ddo-char-set: 186"
        Me.TextBox5.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Avg
        Me.TextBox5.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.TextBox5.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.TextBox5.Text = "5"
        Me.TextBox5.Top = 0.0!
        Me.TextBox5.Width = 0.8661416!
        '
        'TextBox6
        '
        Me.TextBox6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.DataField = "6"
        Me.TextBox6.Height = 0.1574803!
        Me.TextBox6.Left = 4.409449!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.OutputFormat = resources.GetString("TextBox6.OutputFormat")
        Me.TextBox6.Style = "font-size: 9pt; text-align: right; ddo-char-set: 186"
        Me.TextBox6.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.TextBox6.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.TextBox6.Text = "6"
        Me.TextBox6.Top = 0.0!
        Me.TextBox6.Width = 0.7874016!
        '
        'TextBox7
        '
        Me.TextBox7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.DataField = "8"
        Me.TextBox7.Height = 0.1574803!
        Me.TextBox7.Left = 6.141733!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.OutputFormat = resources.GetString("TextBox7.OutputFormat")
        Me.TextBox7.Style = "font-size: 9pt; text-align: right; ddo-char-set: 186"
        Me.TextBox7.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.TextBox7.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.TextBox7.Text = "8"
        Me.TextBox7.Top = 0.0!
        Me.TextBox7.Width = 0.9448819!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Label22, Me.Label26, Me.Label27, Me.Label28})
        Me.PageHeader.Height = 0.90625!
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
        Me.Label1.Height = 0.8661418!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: rgb(255,255,255); font-size: 8.5pt; text-align: center; ddo-ch" & _
            "ar-set: 186"
        Me.Label1.Text = "Pārskata mēnesis"
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 1.102362!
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
        Me.Label2.Height = 0.8661418!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 1.102362!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: rgb(255,255,255); font-size: 8.5pt; text-align: center; ddo-ch" & _
            "ar-set: 186"
        Me.Label2.Text = "Darba ienākumi ()"
        Me.Label2.Top = 0.0!
        Me.Label2.Width = 0.7086614!
        '
        'Label18
        '
        Me.Label18.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Height = 0.8661418!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 1.811024!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-size: 8.5pt; text-align: center; ddo-char-set: 186"
        Me.Label18.Text = "Valsts sociālās apdroši- nāšanas obligāto iemaksu likme (4.+5.) (%)"
        Me.Label18.Top = 0.0!
        Me.Label18.Width = 0.8661417!
        '
        'Label19
        '
        Me.Label19.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Height = 0.3149606!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 2.677165!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-size: 8.5pt; text-align: center; ddo-char-set: 186"
        Me.Label19.Text = "Valsts sociālās apdrošināšanas obligāto iemaksu likme"
        Me.Label19.Top = 0.0!
        Me.Label19.Width = 1.732284!
        '
        'Label20
        '
        Me.Label20.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Height = 0.3149606!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 5.19685!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-size: 8.5pt; text-align: center; ddo-char-set: 186"
        Me.Label20.Text = "Aprēķinātās valsts sociālās apdrošināšanas iemaksas"
        Me.Label20.Top = 0.0!
        Me.Label20.Width = 1.889764!
        '
        'Label21
        '
        Me.Label21.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label21.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label21.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label21.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label21.Height = 0.8661418!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 4.409449!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 8.5pt; text-align: center; ddo-char-set: 186"
        Me.Label21.Text = "Kontā iemaksājamā summa, "
        Me.Label21.Top = 0.0!
        Me.Label21.Width = 0.7874016!
        '
        'Label22
        '
        Me.Label22.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label22.Border.LeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label22.Border.RightColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label22.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label22.Height = 0.5511811!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 2.677165!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label22.Text = "darba ņēmēja VSAOI likme (%)"
        Me.Label22.Top = 0.3149606!
        Me.Label22.Width = 0.8661418!
        '
        'Label26
        '
        Me.Label26.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label26.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label26.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label26.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label26.Height = 0.5511811!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 3.543307!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label26.Text = "darba devēja VSAOI likme (%)"
        Me.Label26.Top = 0.3149606!
        Me.Label26.Width = 0.8661416!
        '
        'Label27
        '
        Me.Label27.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Height = 0.5511811!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 5.19685!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label27.Text = "darba ņēmēja VSAOI (2.*4.)"
        Me.Label27.Top = 0.3149606!
        Me.Label27.Width = 0.9448819!
        '
        'Label28
        '
        Me.Label28.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Height = 0.5511811!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 6.141733!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-size: 8.25pt; text-align: center; ddo-char-set: 186"
        Me.Label28.Text = "darba devēja VSAOI (2.*5.)"
        Me.Label28.Top = 0.3149606!
        Me.Label28.Width = 0.9448821!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label3, Me.Line6})
        Me.PageFooter.Height = 0.1666667!
        Me.PageFooter.Name = "PageFooter"
        '
        'Label3
        '
        Me.Label3.Height = 0.1965278!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.96875!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 8.5pt; text-align: right; ddo-char-set: 186"
        Me.Label3.Text = "Label3"
        Me.Label3.Top = 0.0!
        Me.Label3.Width = 5.118055!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.0!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.0!
        Me.Line6.Width = 7.086805!
        Me.Line6.X1 = 0.0!
        Me.Line6.X2 = 7.086805!
        Me.Line6.Y1 = 0.0!
        Me.Line6.Y2 = 0.0!
        '
        'aralgusaraksts6
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69!
        Me.PageSettings.PaperWidth = 8.27!
        Me.PrintWidth = 7.139928!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'inherit'; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: " & _
                    "16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'Times New Roman'; font-style: italic; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: 'inherit'; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: " & _
                    "13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    ''' <summary>
    ''' Fills the header labels, lists the employee's events for the chosen year and defines the
    ''' fields. It ends by opening the monthly query that FetchData reads. Soclikme is the sum of
    ''' the two rates, so rates of 10 and 20 show as 30.
    ''' </summary>
    Private Sub aralgusaraksts3_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        ' Holds the monthly query. Column A adds nine pay columns, from Faktalgasdiena through
        ' Citiienakumi, and subtracts Neapliekiempensijuf. Soclatos adds the two contributions, so
        ' Socnem 100 and Socdev 200 give 300. Soclikme adds the two rates the same way. Alga is
        ' joined to Klients and Algassaraksts by their ID columns, and rows come back ordered by
        ' AprMenesis, one per detail line.
        Dim sSql As String
10:     On Error GoTo Kluda

11:     With Me
30:         .PageSettings.Orientation = PageOrientation.Portrait
50:         .Label15.Text = GetAtslega("Company")
70:         .Label17.Text = frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 1).Value
80:         .Label7.Text = frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 2).Value
90:         .Label3.Text = WelvadexVersija()
91:         .Label14.Text = ""
92:         .Label16.Text = ""
93:         .Label23.Text = ""
            ' The currency is appended at run time, so the designer caption is only a placeholder.
            .Label21.Text = "Kontā iemaksājamā summa, " & BilancesValuta
            ' Both captions take the currency from BilancesValuta, so the income header reads
            ' "Darba ienākumi (X)" for currency code X.
            .Label2.Text = "Darba ienākumi (" & BilancesValuta & ")"

99:         cnn.Open()
            ' Both queries reuse the same command object, so the two parameters are added once
            ' here and must not be cleared before the monthly query runs. CInt fails if the grid
            ' cell is empty, which sends control to Kluda.
            cmd.Parameters.AddWithValue("@KlientsID", CInt(frmalguatskaites.IGrid4.Cells(frmalguatskaites.IGrid4.CurRow.Index, 0).Value))
            ' The year from the current IGrid5 row limits both queries through YEAR(...) = @Gads.
            ' In the events loop that follows, each row adds one line to Label14, Label16 and
            ' Label23, which share the same top and height. The date, document and text of one
            ' event therefore stay on the same line across the three columns. Each appended line
            ' starts with vbNewLine, so every column begins with an empty line. Only event types
            ' below 100 are listed, oldest first.
            cmd.Parameters.AddWithValue("@Gads", CInt(frmalguatskaites.IGrid5.Cells(frmalguatskaites.IGrid5.CurRow.Index, 0).Value))
100:        cmd.CommandText = "SELECT * FROM KlientaNotikums " & _
            " WHERE KlientsID = @KlientsID" & _
            " AND YEAR(KlientaNotikumaDatums) = @Gads" & _
            " AND KlientaNotikumaTips < 100 " & _
            " ORDER BY KlientaNotikumaDatums"
101:        dread = cmd.ExecuteReader
105:        Do While dread.Read
106:            .Label14.Text = .Label14.Text & vbNewLine & VB6.Format(CDate(dread("KlientaNotikumaDatums")), "dd.MM.yyyy")
107:            .Label16.Text = .Label16.Text & vbNewLine & CStr(dread("KlientaNotikumaDokuments")) & " " & CStr(dread("KlientaNotikumaDokumentsNr"))
108:            .Label23.Text = .Label23.Text & vbNewLine & CStr(dread("KlientaNotikumaTeksts"))
109:        Loop
110:        dread.Close()

200:        .Fields.Add("1")
210:        .Fields.Add("2") 'Darba ienākumi
220:        .Fields.Add("3") 'Valsts sociālās apdrošināšanas obligāto iemaksu likme (4.+5.) (%)
230:        .Fields.Add("4") 'Valsts sociālās apdrošināšanas obligāto iemaksu likme (%)
240:        .Fields.Add("5") 'darba devēja 
250:        .Fields.Add("6") 'Kontā iemaksājamā summa
260:        .Fields.Add("7") 'darba ņēmēja 
270:        .Fields.Add("8") 'darba devēja

300:        sSql = "SELECT AprMenesis, (Socnemlikme + Socdevlikme) AS Soclikme, " & _
           "Socnemlikme, Socdevlikme, Socnem + Socdev as Soclatos, " & _
           "Socnem, Socdev, " & _
           " (Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi - Neapliekiempensijuf) AS A " & _
           " FROM Alga, Klients, Algassaraksts " & _
           " WHERE Alga.KlientsID = Klients.KlientsID " & _
           " AND Alga.AlgassarakstsID = Algassaraksts.AlgassarakstsID " & _
           " AND Klients.KlientsID = @KlientsID" & _
           " AND YEAR(AprMenesis) = @Gads" & _
           " ORDER BY AprMenesis"
        End With
350:    cmd.CommandText = sSql


360:    dread = cmd.ExecuteReader


9000:   Exit Sub
' Erl reports the numeric line label where the error happened, so keep those labels when editing.
' After logging, the error is cleared and the report goes on with whatever was set up before the
' failure.
Kluda:
9030:   Kluda(Me.Name, "aralgusaraksts3_DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' The reader was opened at the end of DataInitialize. Each call takes one monthly row, and
    ''' setting EOF to True on the first failed Read ends the detail section. With no rows, only the
    ''' headers and footer print.
    ''' </summary>
    Private Sub aralgusaraksts3_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
10:     On Error GoTo Kluda
30:     eArgs.EOF = False

50:     If dread.Read = False Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If
        ' Fields 7 and 8 are stored as Decimal, and the footer boxes bound to them sum these
        ' values as grand totals.
        With Me
100:        .Fields("1").Value = CType(dread("AprMenesis"), Date)
101:        .Fields("2").Value = CStr(dread("A"))
102:        .Fields("3").Value = CStr(dread("Soclikme"))
103:        .Fields("4").Value = CStr(dread("Socnemlikme"))
104:        .Fields("5").Value = CStr(dread("Socdevlikme"))
105:        .Fields("6").Value = CStr(dread("Soclatos"))
106:        .Fields("7").Value = CType(dread("Socnem"), Decimal)
107:        .Fields("8").Value = CType(dread("Socdev"), Decimal)
        End With

9000:   Exit Sub
' After logging, EOF keeps the False value set at the start unless the check below changes it. An
' error while copying fields still counts as a row, and the engine calls FetchData again for the
' next month.
Kluda:
9030:   Kluda(Me.Name, "aralgusaraksts3_FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
        ' Ends the report when no usable reader exists. For example, if DataInitialize failed
        ' before its last ExecuteReader, dread is Nothing or the closed events reader. Read then
        ' raises an error, and this line sets EOF. Without it, EOF would stay False and FetchData
        ' would be called again with the same failure.
        If dread Is Nothing OrElse dread.IsClosed Then eArgs.EOF = True

    End Sub

    ''' <summary>
    ''' Closing here and not in Dispose is needed because the reader and connection stay open from
    ''' DataInitialize through every FetchData call. The reader is closed before the connection.
    ''' </summary>
    Private Sub aralgusaraksts3_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        'close readers and cmd and cnn
        If dread IsNot Nothing Then dread.Close()
        ' The connection is closed only after the reader that depends on it. The command is
        ' disposed here too, since no other handler releases it.
        cnn.Close() : cmd.Dispose() : cnn.Dispose()
    End Sub

End Class
