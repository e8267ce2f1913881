Partial Class arpl3
    Inherits GrapeCity.ActiveReports.SectionReport

    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    ' The card: the company on each page; the title, the selection and the captions once; a row per
    ' movement of the card; then the card's own data (its last row's) and the signatures.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Virsraksts As String = "font-size: 8pt; text-align: center; vertical-align: middle; ddo-char-set: 186"
        Dim Teksts As String = "font-size: 8pt; ddo-char-set: 186"
        Dim Summa As String = "font-size: 8pt; text-align: right; ddo-char-set: 186"
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label13", .Left = 0!, .Top = 0!, .Width = 9.84!, .Height = 0.24!, .Style = "text-align: center; ddo-char-set: 186", .Text = "Label13"}
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label12", .Left = 0!, .Top = 0.24!, .Width = 9.84!, .Height = 0.24!, .Style = "font-size: 9pt; text-align: center; ddo-char-set: 186", .Text = "Label12"}
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label14", .Left = 0!, .Top = 0.47!, .Width = 9.84!, .Height = 0.16!, .Style = "font-size: 9pt; text-align: center; ddo-char-set: 186", .Text = "Label14"}
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line With {.Name = "Line1", .Left = 0!, .Top = 0.63!, .Width = 9.84!, .X1 = 0!, .Y1 = 0.63!, .X2 = 9.84!, .Y2 = 0.63!}
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader With {.Name = "PageHeader", .Height = 0.7!}
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label13, Me.Label12, Me.Label14, Me.Line1})
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label7", .Left = 0!, .Top = 0.05!, .Width = 9.84!, .Height = 0.24!, .Style = "font-size: 12pt; text-align: center; ddo-char-set: 186", .Text = "Pamatlīdzekļa analītiskās uzskaites un nolietojuma aprēķina karte"}
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label8", .Left = 0!, .Top = 0.35!, .Width = 9.84!, .Height = 0.31!, .Style = "font-size: 9pt; ddo-char-set: 186", .Text = "Label8"}
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label1", .Left = 0!, .Top = 0.7!, .Width = 0.75!, .Height = 0.63!, .Style = Virsraksts, .Text = "Datums"}
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label2", .Left = 0.75!, .Top = 0.7!, .Width = 2.05!, .Height = 0.63!, .Style = Virsraksts, .Text = "Operācija, piezīmes"}
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label5", .Left = 2.8!, .Top = 0.7!, .Width = 2.56!, .Height = 0.32!, .Style = Virsraksts, .Text = "Uzskaites vērtības izmaiņas"}
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label6", .Left = 2.8!, .Top = 1.02!, .Width = 0.64!, .Height = 0.31!, .Style = Virsraksts, .Text = "iegādāts"}
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label9", .Left = 3.44!, .Top = 1.02!, .Width = 0.64!, .Height = 0.31!, .Style = Virsraksts, .Text = "kapitālie ieguldījumi"}
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label10", .Left = 4.08!, .Top = 1.02!, .Width = 0.64!, .Height = 0.31!, .Style = Virsraksts, .Text = "pārvērtēts (+)"}
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label15", .Left = 4.72!, .Top = 1.02!, .Width = 0.64!, .Height = 0.31!, .Style = Virsraksts, .Text = "pārvērtēts (-)"}
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label16", .Left = 5.36!, .Top = 0.7!, .Width = 0.74!, .Height = 0.63!, .Style = Virsraksts, .Text = "Uzskaites vērtība"}
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label18", .Left = 6.1!, .Top = 0.7!, .Width = 1.86!, .Height = 0.16!, .Style = Virsraksts, .Text = "Finansu grāmatvedībā"}
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label38", .Left = 6.1!, .Top = 0.86!, .Width = 1.86!, .Height = 0.16!, .Style = Virsraksts, .Text = "summā"}
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label19", .Left = 6.1!, .Top = 1.02!, .Width = 0.93!, .Height = 0.31!, .Style = Virsraksts, .Text = "nolietojums"}
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label21", .Left = 7.03!, .Top = 1.02!, .Width = 0.93!, .Height = 0.31!, .Style = Virsraksts, .Text = "atlikusī vērtība"}
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label24", .Left = 7.96!, .Top = 0.7!, .Width = 1.88!, .Height = 0.16!, .Style = Virsraksts, .Text = "Nodokļu uzskaitē"}
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label40", .Left = 7.96!, .Top = 0.86!, .Width = 1.88!, .Height = 0.16!, .Style = Virsraksts, .Text = "summā"}
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label39", .Left = 7.96!, .Top = 1.02!, .Width = 0.93!, .Height = 0.31!, .Style = Virsraksts, .Text = "nolietojums"}
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label41", .Left = 8.89!, .Top = 1.02!, .Width = 0.95!, .Height = 0.31!, .Style = Virsraksts, .Text = "atlikusī vērtība"}
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line With {.Name = "Line2", .Left = 0!, .Top = 0.7!, .Width = 9.84!, .X1 = 0!, .Y1 = 0.7!, .X2 = 9.84!, .Y2 = 0.7!}
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line With {.Name = "Line4", .Left = 0!, .Top = 1.33!, .Width = 9.84!, .X1 = 0!, .Y1 = 1.33!, .X2 = 9.84!, .Y2 = 1.33!}
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader With {.Name = "GroupHeader1", .DataField = "PLsarakstsID", .Height = 1.38!}
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label7, Me.Label8, Me.Label1, Me.Label2, Me.Label5, Me.Label6, Me.Label9, Me.Label10, Me.Label15, Me.Label16, Me.Label18, Me.Label38, Me.Label19, Me.Label21, Me.Label24, Me.Label40, Me.Label39, Me.Label41, Me.Line2, Me.Line4})
        Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Field1", .Left = 0!, .Top = 0!, .Width = 0.75!, .Height = 0.16!, .Style = Teksts, .DataField = "PLdatidatums", .Text = "PLdatidatums", .OutputFormat = "dd.MM.yyyy"}
        Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Field2", .Left = 0.75!, .Top = 0!, .Width = 2.05!, .Height = 0.16!, .Style = Teksts, .DataField = "PLpiezime", .Text = "PLpiezime"}
        Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Field5", .Left = 2.8!, .Top = 0!, .Width = 0.64!, .Height = 0.16!, .Style = Summa, .DataField = "PLsum1", .Text = "PLsum1", .OutputFormat = "0.00"}
        Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Field6", .Left = 3.44!, .Top = 0!, .Width = 0.64!, .Height = 0.16!, .Style = Summa, .DataField = "PLsum2", .Text = "PLsum2", .OutputFormat = "0.00"}
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Field7", .Left = 4.08!, .Top = 0!, .Width = 0.64!, .Height = 0.16!, .Style = Summa, .DataField = "PLsum3", .Text = "PLsum3", .OutputFormat = "0.00"}
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Field8", .Left = 4.72!, .Top = 0!, .Width = 0.64!, .Height = 0.16!, .Style = Summa, .DataField = "PLsum4", .Text = "PLsum4", .OutputFormat = "0.00"}
        Me.Field9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Field9", .Left = 5.36!, .Top = 0!, .Width = 0.74!, .Height = 0.16!, .Style = Summa, .DataField = "PLsum5", .Text = "PLsum5", .OutputFormat = "0.00"}
        Me.Field10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Field10", .Left = 6.1!, .Top = 0!, .Width = 0.93!, .Height = 0.16!, .Style = Summa, .DataField = "PLsum6", .Text = "PLsum6", .OutputFormat = "0.00"}
        Me.Field11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Field11", .Left = 7.03!, .Top = 0!, .Width = 0.93!, .Height = 0.16!, .Style = Summa, .DataField = "PLsum7", .Text = "PLsum7", .OutputFormat = "0.00"}
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "TextBox1", .Left = 7.96!, .Top = 0!, .Width = 0.93!, .Height = 0.16!, .Style = Summa, .DataField = "PLsum8", .Text = "PLsum8", .OutputFormat = "0.00"}
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "TextBox2", .Left = 8.89!, .Top = 0!, .Width = 0.95!, .Height = 0.16!, .Style = Summa, .DataField = "PLsum9", .Text = "PLsum9", .OutputFormat = "0.00"}
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail With {.Name = "Detail", .Height = 0.16!}
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field1, Me.Field2, Me.Field5, Me.Field6, Me.Field7, Me.Field8, Me.Field9, Me.Field10, Me.Field11, Me.TextBox1, Me.TextBox2})
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line With {.Name = "Line3", .Left = 0!, .Top = 0!, .Width = 9.84!, .X1 = 0!, .Y1 = 0!, .X2 = 9.84!, .Y2 = 0!}
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label3", .Left = 0!, .Top = 0.08!, .Width = 1.2!, .Height = 0.16!, .Style = Teksts, .Text = "Inventāra nr.:"}
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "TextBox6", .Left = 1.2!, .Top = 0.08!, .Width = 2!, .Height = 0.16!, .Style = Teksts, .DataField = "PLinvnr", .Text = "PLinvnr"}
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label11", .Left = 0!, .Top = 0.24!, .Width = 1.2!, .Height = 0.16!, .Style = Teksts, .Text = "Kartītes nr.:"}
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "TextBox7", .Left = 1.2!, .Top = 0.24!, .Width = 2!, .Height = 0.16!, .Style = Teksts, .DataField = "PLkartnr", .Text = "PLkartnr"}
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label17", .Left = 0!, .Top = 0.4!, .Width = 1.2!, .Height = 0.16!, .Style = Teksts, .Text = "Nosaukums:"}
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "TextBox8", .Left = 1.2!, .Top = 0.4!, .Width = 2!, .Height = 0.16!, .Style = Teksts, .DataField = "PLnosaukums", .Text = "PLnosaukums"}
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label20", .Left = 3.3!, .Top = 0.08!, .Width = 1.3!, .Height = 0.16!, .Style = Teksts, .Text = "Grupa:"}
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "TextBox9", .Left = 4.6!, .Top = 0.08!, .Width = 1.6!, .Height = 0.16!, .Style = Teksts, .DataField = "PLgrupakods", .Text = "PLgrupakods"}
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label22", .Left = 3.3!, .Top = 0.24!, .Width = 1.3!, .Height = 0.16!, .Style = Teksts, .Text = "Struktūrvienība:"}
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "TextBox10", .Left = 4.6!, .Top = 0.24!, .Width = 1.6!, .Height = 0.16!, .Style = Teksts, .DataField = "PLstrukturvieniba", .Text = "PLstrukturvieniba"}
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label23", .Left = 3.3!, .Top = 0.4!, .Width = 1.3!, .Height = 0.16!, .Style = Teksts, .Text = "Ekspluatācijā no:"}
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "TextBox11", .Left = 4.6!, .Top = 0.4!, .Width = 1.6!, .Height = 0.16!, .Style = Teksts, .DataField = "PLsakdatums", .Text = "PLsakdatums", .OutputFormat = "dd.MM.yyyy"}
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label25", .Left = 6.3!, .Top = 0.08!, .Width = 2.6!, .Height = 0.16!, .Style = Teksts, .Text = "Finansu nolietojuma likme, % gadā:"}
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "TextBox12", .Left = 8.9!, .Top = 0.08!, .Width = 0.94!, .Height = 0.16!, .Style = Teksts, .DataField = "PLfinnoliet", .Text = "PLfinnoliet", .OutputFormat = "0.00"}
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label26", .Left = 6.3!, .Top = 0.24!, .Width = 2.6!, .Height = 0.16!, .Style = Teksts, .Text = "Lietderīgās lietošanas laiks, gadi:"}
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "TextBox13", .Left = 8.9!, .Top = 0.24!, .Width = 0.94!, .Height = 0.16!, .Style = Teksts, .DataField = "PLfinnolietgadi", .Text = "PLfinnolietgadi", .OutputFormat = "0.##"}
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label27", .Left = 6.3!, .Top = 0.4!, .Width = 2.6!, .Height = 0.16!, .Style = Teksts, .Text = "Nodokļu nolietojuma likme, %:"}
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "TextBox14", .Left = 8.9!, .Top = 0.4!, .Width = 0.94!, .Height = 0.16!, .Style = Teksts, .DataField = "PLnodnoliet", .Text = "PLnodnoliet", .OutputFormat = "0.00"}
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label28", .Left = 0!, .Top = 0.75!, .Width = 4.5!, .Height = 0.16!, .Style = Teksts, .Text = "Atbildīgā persona: ____________________"}
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label29", .Left = 5!, .Top = 0.75!, .Width = 4.5!, .Height = 0.16!, .Style = Teksts, .Text = "Grāmatvedis: ____________________"}
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter With {.Name = "GroupFooter1", .Height = 1!}
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line3, Me.Label3, Me.TextBox6, Me.Label11, Me.TextBox7, Me.Label17, Me.TextBox8, Me.Label20, Me.TextBox9, Me.Label22, Me.TextBox10, Me.Label23, Me.TextBox11, Me.Label25, Me.TextBox12, Me.Label26, Me.TextBox13, Me.Label27, Me.TextBox14, Me.Label28, Me.Label29})
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo With {.Name = "ReportInfo1", .Left = 0!, .Top = 0.02!, .Width = 1.34!, .Height = 0.16!, .Style = "font-size: 8.25pt; ddo-char-set: 186", .FormatString = "Lpp. {PageNumber}, kopā {PageCount}."}
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label With {.Name = "Label4", .Left = 5.04!, .Top = 0.02!, .Width = 4.8!, .Height = 0.16!, .Style = "font-size: 8.25pt; text-align: right; ddo-char-set: 186", .Text = "Label4"}
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line With {.Name = "Line6", .Left = 0!, .Top = 0!, .Width = 9.84!, .X1 = 0!, .Y1 = 0!, .X2 = 9.84!, .Y2 = 0!}
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter With {.Name = "PageFooter", .Height = 0.2!}
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.Label4, Me.Line6})
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69!
        Me.PageSettings.PaperWidth = 8.27!
        Me.PrintWidth = 9.84!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
    End Sub
End Class
