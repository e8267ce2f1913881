Imports AR = GrapeCity.ActiveReports.SectionReportModel

' aralgusaraksts22's designer part: aralgusaraksts21's list as the tax office's form, with the box
' that the office fills in and the page numbers.
Partial Public Class aralgusaraksts22
    Inherits GrapeCity.ActiveReports.SectionReport

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Ma As String = "font-family: Arial; font-size: 8.25pt"
        Dim Pa As String = Ma & "; text-align: right", Vi As String = Ma & "; text-align: center"
        Dim Ki As String = "font-family: Arial; font-size: 7pt"
        Dim Ma1 As String = "font-family: Arial; font-size: 11pt; font-weight: bold", Vi1 As String = Ma1 & "; text-align: center"
        Me.ReportHeader = New AR.ReportHeader With {.Name = "ReportHeader", .Height = 2.68!}
        Me.Label1 = New AR.Label With {.Name = "Label1", .Left = 4.1!, .Top = 0!, .Width = 3!, .Height = 0.16!, .Text = "Veidlapa saskaņā ar MK noteikumiem", .Style = Pa}
        Me.Label18 = New AR.Label With {.Name = "Label18", .Left = 0!, .Top = 0.18!, .Width = 7.1!, .Height = 0.25!, .Text = "ZIŅAS PAR DARBA ŅĒMĒJIEM", .Style = Vi1}
        Me.Label34 = New AR.Label With {.Name = "Label34", .Left = 0!, .Top = 0.43!, .Width = 7.1!, .Height = 0.16!, .Text = "(par darba ņēmēju statusa izmaiņām)", .Style = Vi}
        Me.Label19 = New AR.Label With {.Name = "Label19", .Left = 0!, .Top = 0.68!, .Width = 2.6!, .Height = 0.16!, .Text = "Darba devēja nosaukums:", .Style = Ma}
        Me.Label20 = New AR.Label With {.Name = "Label20", .Left = 2.6!, .Top = 0.68!, .Width = 4.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label23 = New AR.Label With {.Name = "Label23", .Left = 0!, .Top = 0.84!, .Width = 2.6!, .Height = 0.16!, .Text = "Nodokļu maksātāja reģistrācijas numurs:", .Style = Ma}
        Me.Label21 = New AR.Label With {.Name = "Label21", .Left = 2.6!, .Top = 0.84!, .Width = 4.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label2 = New AR.Label With {.Name = "Label2", .Left = 0!, .Top = 1!, .Width = 2.6!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label26 = New AR.Label With {.Name = "Label26", .Left = 2.6!, .Top = 1!, .Width = 4.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label27 = New AR.Label With {.Name = "Label27", .Left = 0!, .Top = 1.16!, .Width = 2.6!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label35 = New AR.Label With {.Name = "Label35", .Left = 2.6!, .Top = 1.16!, .Width = 4.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Line10 = New AR.Line With {.Name = "Line10", .Left = 0!, .Top = 1.36!, .Width = 7.1!, .Height = 0!, .X1 = 0!, .Y1 = 1.36!, .X2 = 7.1!, .Y2 = 1.36!}
        Me.Label4 = New AR.Label With {.Name = "Label4", .Left = 0!, .Top = 1.45!, .Width = 7.1!, .Height = 0.16!, .Text = "Aizpilda Valsts ieņēmumu dienests", .Style = Ma1}
        Me.Label5 = New AR.Label With {.Name = "Label5", .Left = 0!, .Top = 1.61!, .Width = 2.6!, .Height = 0.16!, .Text = "Saņemšanas datums:", .Style = Ma}
        Me.Label6 = New AR.Label With {.Name = "Label6", .Left = 2.6!, .Top = 1.61!, .Width = 4.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label7 = New AR.Label With {.Name = "Label7", .Left = 0!, .Top = 1.77!, .Width = 2.6!, .Height = 0.16!, .Text = "Reģistrācijas numurs:", .Style = Ma}
        Me.Label8 = New AR.Label With {.Name = "Label8", .Left = 2.6!, .Top = 1.77!, .Width = 4.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label9 = New AR.Label With {.Name = "Label9", .Left = 0!, .Top = 1.93!, .Width = 2.6!, .Height = 0.16!, .Text = "Pieņēma:", .Style = Ma}
        Me.Label10 = New AR.Label With {.Name = "Label10", .Left = 2.6!, .Top = 1.93!, .Width = 4.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label11 = New AR.Label With {.Name = "Label11", .Left = 0!, .Top = 2.09!, .Width = 2.6!, .Height = 0.16!, .Text = "(vārds, uzvārds, paraksts)", .Style = Ma}
        Me.TextBox1 = New AR.TextBox With {.Name = "TextBox1", .Left = 0!, .Top = 2.27!, .Width = 7.1!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label12 = New AR.Label With {.Name = "Label12", .Left = 0!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label13 = New AR.Label With {.Name = "Label13", .Left = 0.2!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label14 = New AR.Label With {.Name = "Label14", .Left = 0.4!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label15 = New AR.Label With {.Name = "Label15", .Left = 0.6!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label16 = New AR.Label With {.Name = "Label16", .Left = 0.8!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label17 = New AR.Label With {.Name = "Label17", .Left = 1!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label25 = New AR.Label With {.Name = "Label25", .Left = 1.2!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label28 = New AR.Label With {.Name = "Label28", .Left = 1.4!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label29 = New AR.Label With {.Name = "Label29", .Left = 1.6!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label30 = New AR.Label With {.Name = "Label30", .Left = 1.8!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label31 = New AR.Label With {.Name = "Label31", .Left = 2!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label32 = New AR.Label With {.Name = "Label32", .Left = 2.2!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label33 = New AR.Label With {.Name = "Label33", .Left = 2.4!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label36 = New AR.Label With {.Name = "Label36", .Left = 2.6!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label37 = New AR.Label With {.Name = "Label37", .Left = 2.8!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label86 = New AR.Label With {.Name = "Label86", .Left = 3!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label87 = New AR.Label With {.Name = "Label87", .Left = 3.2!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label91 = New AR.Label With {.Name = "Label91", .Left = 3.4!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label94 = New AR.Label With {.Name = "Label94", .Left = 3.6!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label101 = New AR.Label With {.Name = "Label101", .Left = 3.8!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label102 = New AR.Label With {.Name = "Label102", .Left = 4!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label103 = New AR.Label With {.Name = "Label103", .Left = 4.2!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label104 = New AR.Label With {.Name = "Label104", .Left = 4.4!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label105 = New AR.Label With {.Name = "Label105", .Left = 4.6!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label106 = New AR.Label With {.Name = "Label106", .Left = 4.8!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label107 = New AR.Label With {.Name = "Label107", .Left = 5!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label108 = New AR.Label With {.Name = "Label108", .Left = 5.2!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label109 = New AR.Label With {.Name = "Label109", .Left = 5.4!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label110 = New AR.Label With {.Name = "Label110", .Left = 5.6!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label111 = New AR.Label With {.Name = "Label111", .Left = 5.8!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label112 = New AR.Label With {.Name = "Label112", .Left = 6!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label113 = New AR.Label With {.Name = "Label113", .Left = 6.2!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label114 = New AR.Label With {.Name = "Label114", .Left = 6.4!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label115 = New AR.Label With {.Name = "Label115", .Left = 6.6!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label116 = New AR.Label With {.Name = "Label116", .Left = 6.8!, .Top = 2.47!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.ReportHeader.Controls.AddRange(New AR.ARControl() {Me.Label1, Me.Label18, Me.Label34, Me.Label19, Me.Label20, Me.Label23, Me.Label21, Me.Label2, Me.Label26, Me.Label27, Me.Label35, Me.Line10, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.TextBox1, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label25, Me.Label28, Me.Label29, Me.Label30, Me.Label31, Me.Label32, Me.Label33, Me.Label36, Me.Label37, Me.Label86, Me.Label87, Me.Label91, Me.Label94, Me.Label101, Me.Label102, Me.Label103, Me.Label104, Me.Label105, Me.Label106, Me.Label107, Me.Label108, Me.Label109, Me.Label110, Me.Label111, Me.Label112, Me.Label113, Me.Label114, Me.Label115, Me.Label116})
        Me.Sections.Add(Me.ReportHeader)
        Me.PageHeader = New AR.PageHeader With {.Name = "PageHeader", .Height = 0.22!}
        Me.Label99 = New AR.Label With {.Name = "Label99", .Left = 0!, .Top = 0!, .Width = 1.3!, .Height = 0.18!, .Text = "Personas kods", .Style = Ma}
        Me.Label100 = New AR.Label With {.Name = "Label100", .Left = 1.3!, .Top = 0!, .Width = 3.3!, .Height = 0.18!, .Text = "Vārds, uzvārds", .Style = Ma}
        Me.Label22 = New AR.Label With {.Name = "Label22", .Left = 4.6!, .Top = 0!, .Width = 1.2!, .Height = 0.18!, .Text = "Datums", .Style = Vi}
        Me.Label24 = New AR.Label With {.Name = "Label24", .Left = 5.8!, .Top = 0!, .Width = 1.3!, .Height = 0.18!, .Text = "Statusa kods", .Style = Vi}
        Me.Line14 = New AR.Line With {.Name = "Line14", .Left = 0!, .Top = 0.19!, .Width = 7.1!, .Height = 0!, .X1 = 0!, .Y1 = 0.19!, .X2 = 7.1!, .Y2 = 0.19!}
        Me.PageHeader.Controls.AddRange(New AR.ARControl() {Me.Label99, Me.Label100, Me.Label22, Me.Label24, Me.Line14})
        Me.Sections.Add(Me.PageHeader)
        Me.Detail = New AR.Detail With {.Name = "Detail", .Height = 0.18!}
        Me.FieldTextBox2 = New AR.TextBox With {.Name = "FieldTextBox2", .Left = 0!, .Top = 0!, .Width = 1.3!, .Height = 0.18!, .DataField = "2", .Text = "", .Style = Ma}
        Me.FieldTextBox6 = New AR.TextBox With {.Name = "FieldTextBox6", .Left = 1.3!, .Top = 0!, .Width = 3.3!, .Height = 0.18!, .DataField = "4", .Text = "", .Style = Ma}
        Me.FieldTextBox7 = New AR.TextBox With {.Name = "FieldTextBox7", .Left = 4.6!, .Top = 0!, .Width = 1.2!, .Height = 0.18!, .DataField = "5", .Text = "", .Style = Vi, .OutputFormat = "dd.MM.yyyy"}
        Me.FieldTextBox8 = New AR.TextBox With {.Name = "FieldTextBox8", .Left = 5.8!, .Top = 0!, .Width = 1.3!, .Height = 0.18!, .DataField = "6", .Text = "", .Style = Vi}
        Me.Detail.Controls.AddRange(New AR.ARControl() {Me.FieldTextBox2, Me.FieldTextBox6, Me.FieldTextBox7, Me.FieldTextBox8})
        Me.Sections.Add(Me.Detail)
        Me.ReportFooter = New AR.ReportFooter With {.Name = "ReportFooter", .Height = 3.2!}
        Me.Line7 = New AR.Line With {.Name = "Line7", .Left = 0!, .Top = 0!, .Width = 7.1!, .Height = 0!, .X1 = 0!, .Y1 = 0!, .X2 = 7.1!, .Y2 = 0!}
        Me.Label95 = New AR.Label With {.Name = "Label95", .Left = 0!, .Top = 0.05!, .Width = 7.1!, .Height = 0.16!, .Text = "Darba ņēmēju statusa kodi:", .Style = Ma}
        Dim Kodi As AR.Label() = aralgusaraksts21.Legenda(Ki)
        Me.Label38 = Kodi(0) : Me.Label39 = Kodi(1) : Me.Label40 = Kodi(2) : Me.Label41 = Kodi(3) : Me.Label42 = Kodi(4) : Me.Label43 = Kodi(5) : Me.Label44 = Kodi(6) : Me.Label45 = Kodi(7)
        Me.Label46 = Kodi(8) : Me.Label47 = Kodi(9) : Me.Label48 = Kodi(10) : Me.Label49 = Kodi(11) : Me.Label50 = Kodi(12) : Me.Label51 = Kodi(13) : Me.Label52 = Kodi(14) : Me.Label53 = Kodi(15)
        Me.Label54 = Kodi(16) : Me.Label55 = Kodi(17) : Me.Label56 = Kodi(18) : Me.Label57 = Kodi(19) : Me.Label58 = Kodi(20) : Me.Label59 = Kodi(21) : Me.Label60 = Kodi(22) : Me.Label61 = Kodi(23)
        Me.Label62 = Kodi(24) : Me.Label63 = Kodi(25) : Me.Label64 = Kodi(26) : Me.Label65 = Kodi(27) : Me.Label66 = Kodi(28) : Me.Label67 = Kodi(29) : Me.Label68 = Kodi(30) : Me.Label69 = Kodi(31)
        Me.Label70 = Kodi(32) : Me.Label71 = Kodi(33) : Me.Label72 = Kodi(34) : Me.Label73 = Kodi(35) : Me.Label74 = Kodi(36) : Me.Label75 = Kodi(37) : Me.Label76 = Kodi(38) : Me.Label77 = Kodi(39)
        Me.Label78 = Kodi(40) : Me.Label79 = Kodi(41) : Me.Label80 = Kodi(42) : Me.Label81 = Kodi(43) : Me.Label82 = Kodi(44) : Me.Label83 = Kodi(45) : Me.Label84 = Kodi(46) : Me.Label85 = Kodi(47)
        Me.Label90 = New AR.Label With {.Name = "Label90", .Left = 0!, .Top = 2.3!, .Width = 0.8!, .Height = 0.16!, .Text = "Vadītājs:", .Style = Ma}
        Me.Line12 = New AR.Line With {.Name = "Line12", .Left = 0.8!, .Top = 2.45!, .Width = 2.5!, .Height = 0!, .X1 = 0.8!, .Y1 = 2.45!, .X2 = 3.3!, .Y2 = 2.45!}
        Me.Label96 = New AR.Label With {.Name = "Label96", .Left = 0.8!, .Top = 2.47!, .Width = 2.5!, .Height = 0.16!, .Text = "(paraksts)", .Style = Vi}
        Me.Label97 = New AR.Label With {.Name = "Label97", .Left = 3.6!, .Top = 2.3!, .Width = 1.2!, .Height = 0.16!, .Text = "Atbildīgā persona:", .Style = Ma}
        Me.Line11 = New AR.Line With {.Name = "Line11", .Left = 4.8!, .Top = 2.45!, .Width = 2.3!, .Height = 0!, .X1 = 4.8!, .Y1 = 2.45!, .X2 = 7.1!, .Y2 = 2.45!}
        Me.Label98 = New AR.Label With {.Name = "Label98", .Left = 4.8!, .Top = 2.47!, .Width = 2.3!, .Height = 0.16!, .Text = "(paraksts)", .Style = Vi}
        Me.Label88 = New AR.Label With {.Name = "Label88", .Left = 0!, .Top = 2.75!, .Width = 0.8!, .Height = 0.16!, .Text = "Tālrunis:", .Style = Ma}
        Me.Label89 = New AR.Label With {.Name = "Label89", .Left = 0.8!, .Top = 2.75!, .Width = 2.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label92 = New AR.Label With {.Name = "Label92", .Left = 3.6!, .Top = 2.75!, .Width = 1.2!, .Height = 0.16!, .Text = "Datums:", .Style = Ma}
        Me.Line13 = New AR.Line With {.Name = "Line13", .Left = 4.8!, .Top = 2.9!, .Width = 2.3!, .Height = 0!, .X1 = 4.8!, .Y1 = 2.9!, .X2 = 7.1!, .Y2 = 2.9!}
        Me.Label93 = New AR.Label With {.Name = "Label93", .Left = 0!, .Top = 3!, .Width = 0.5!, .Height = 0.16!, .Text = "Z.v.", .Style = Ma}
        Me.ReportFooter.Controls.AddRange(New AR.ARControl() {Me.Line7, Me.Label95, Me.Label38, Me.Label39, Me.Label40, Me.Label41, Me.Label42, Me.Label43, Me.Label44, Me.Label45, Me.Label46, Me.Label47, Me.Label48, Me.Label49, Me.Label50, Me.Label51, Me.Label52, Me.Label53, Me.Label54, Me.Label55, Me.Label56, Me.Label57, Me.Label58, Me.Label59, Me.Label60, Me.Label61, Me.Label62, Me.Label63, Me.Label64, Me.Label65, Me.Label66, Me.Label67, Me.Label68, Me.Label69, Me.Label70, Me.Label71, Me.Label72, Me.Label73, Me.Label74, Me.Label75, Me.Label76, Me.Label77, Me.Label78, Me.Label79, Me.Label80, Me.Label81, Me.Label82, Me.Label83, Me.Label84, Me.Label85, Me.Label90, Me.Line12, Me.Label96, Me.Label97, Me.Line11, Me.Label98, Me.Label88, Me.Label89, Me.Label92, Me.Line13, Me.Label93})
        Me.Sections.Add(Me.ReportFooter)
        Me.PageFooter = New AR.PageFooter With {.Name = "PageFooter", .Height = 0.2!}
        Me.Line6 = New AR.Line With {.Name = "Line6", .Left = 0!, .Top = 0!, .Width = 7.1!, .Height = 0!, .X1 = 0!, .Y1 = 0!, .X2 = 7.1!, .Y2 = 0!}
        Me.Label3 = New AR.Label With {.Name = "Label3", .Left = 2!, .Top = 0.01!, .Width = 5.1!, .Height = 0.16!, .Text = "", .Style = Pa}
        Me.ReportInfo1 = New AR.ReportInfo With {.Name = "ReportInfo1", .Left = 0!, .Top = 0.01!, .Width = 1.9!, .Height = 0.16!, .Style = Ma, .FormatString = "Lpp. {PageNumber} no {PageCount}"}
        Me.PageFooter.Controls.AddRange(New AR.ARControl() {Me.Line6, Me.Label3, Me.ReportInfo1})
        Me.Sections.Add(Me.PageFooter)
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintWidth = 7.1!
    End Sub
End Class
