Imports AR = GrapeCity.ActiveReports.SectionReportModel

' aralgusaraksts21's designer part: the employees' status events of the period (personal code, name,
' date, code) under the employer's data, with the legend of the codes and the signatures.
Partial Public Class aralgusaraksts21
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>The status codes of the events that the report lists, with what each means, for its legend.</summary>
    Friend Shared ReadOnly StatusaKodi As String() = {
        "11", "Pieņemts darbā; apdrošināts visos sociālās apdrošināšanas veidos",
        "12", "Pieņemts darbā; izdienas vai invaliditātes pensijas saņēmējs",
        "13", "Pieņemts darbā; vecuma pensionārs",
        "14", "Nodarbināts brīvības atņemšanas soda izciešanas laikā",
        "15", "Nodarbināts soda izciešanas laikā; izdienas pensijas saņēmējs",
        "16-18", "Mikrouzņēmuma darbinieka statusa iegūšana",
        "21", "Statusa zaudēšana pēc darba ņēmēja uzteikuma",
        "22", "Statusa zaudēšana sakarā ar darba ņēmēja pārkāpumu",
        "23", "Statusa zaudēšana sakarā ar darba devēja likvidāciju",
        "24", "Statusa zaudēšana veselības stāvokļa dēļ",
        "25", "Statusa zaudēšana citos gadījumos",
        "26", "Statusa zaudēšana, ja persona nav uzsākusi darbu",
        "29", "Statusa zaudēšana pēc darba ņēmēja iesnieguma VID",
        "31-33", "Darba ņēmēja statusa maiņa",
        "34-37", "Statusa maiņa (soda izciešana, mikrouzņēmums)",
        "40", "Piešķirts bērnu kopšanas atvaļinājums",
        "41", "Beidzies bērnu kopšanas atvaļinājums",
        "50", "Piešķirts atvaļinājums bez darba algas saglabāšanas",
        "51", "Beidzies atvaļinājums bez darba algas saglabāšanas",
        "61-63", "Darba ņēmējs sezonas darbos",
        "71", "Uzsāk darbu ārvalstīs",
        "72", "Izbeidz darbu ārvalstīs",
        "81, 82", "Uzņēmuma līgums noslēgts, izbeigts",
        "91, 92", "Atvaļinājums sakarā ar bērna piedzimšanu, darba atsākšana"}

    ''' <summary>The legend's labels, Label38 to Label85: each code and its meaning, in two columns of 12.</summary>
    Friend Shared Function Legenda(ByVal Stils As String) As AR.Label()
        Return Enumerable.Range(0, 48).Select(Function(i) New AR.Label With {.Name = "Label" & (38 + i), .Left = (i \ 24) * 3.55! + If(i Mod 2 = 1, 0.4!, 0!),
            .Top = 0.25! + ((i \ 2) Mod 12) * 0.15!, .Width = If(i Mod 2 = 1, 3.15!, 0.4!), .Height = 0.15!, .Text = StatusaKodi(i), .Style = Stils}).ToArray()
    End Function

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Ma As String = "font-family: Arial; font-size: 8.25pt"
        Dim Pa As String = Ma & "; text-align: right", Vi As String = Ma & "; text-align: center"
        Dim Ki As String = "font-family: Arial; font-size: 7pt"
        Dim Ma1 As String = "font-family: Arial; font-size: 11pt; font-weight: bold", Vi1 As String = Ma1 & "; text-align: center"
        Me.ReportHeader = New AR.ReportHeader With {.Name = "ReportHeader", .Height = 1.23!}
        Me.Label18 = New AR.Label With {.Name = "Label18", .Left = 0!, .Top = 0!, .Width = 7.1!, .Height = 0.25!, .Text = "ZIŅAS PAR DARBA ŅĒMĒJIEM", .Style = Vi1}
        Me.Label34 = New AR.Label With {.Name = "Label34", .Left = 0!, .Top = 0.25!, .Width = 7.1!, .Height = 0.16!, .Text = "(par darba ņēmēju statusa izmaiņām)", .Style = Vi}
        Me.Label19 = New AR.Label With {.Name = "Label19", .Left = 0!, .Top = 0.5!, .Width = 2.6!, .Height = 0.16!, .Text = "Darba devēja nosaukums:", .Style = Ma}
        Me.Label20 = New AR.Label With {.Name = "Label20", .Left = 2.6!, .Top = 0.5!, .Width = 4.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label23 = New AR.Label With {.Name = "Label23", .Left = 0!, .Top = 0.66!, .Width = 2.6!, .Height = 0.16!, .Text = "Nodokļu maksātāja reģistrācijas numurs:", .Style = Ma}
        Me.Label21 = New AR.Label With {.Name = "Label21", .Left = 2.6!, .Top = 0.66!, .Width = 4.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label2 = New AR.Label With {.Name = "Label2", .Left = 0!, .Top = 0.82!, .Width = 2.6!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label26 = New AR.Label With {.Name = "Label26", .Left = 2.6!, .Top = 0.82!, .Width = 4.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label27 = New AR.Label With {.Name = "Label27", .Left = 0!, .Top = 0.98!, .Width = 2.6!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label35 = New AR.Label With {.Name = "Label35", .Left = 2.6!, .Top = 0.98!, .Width = 4.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Line10 = New AR.Line With {.Name = "Line10", .Left = 0!, .Top = 1.18!, .Width = 7.1!, .Height = 0!, .X1 = 0!, .Y1 = 1.18!, .X2 = 7.1!, .Y2 = 1.18!}
        Me.ReportHeader.Controls.AddRange(New AR.ARControl() {Me.Label18, Me.Label34, Me.Label19, Me.Label20, Me.Label23, Me.Label21, Me.Label2, Me.Label26, Me.Label27, Me.Label35, Me.Line10})
        Me.Sections.Add(Me.ReportHeader)
        Me.PageHeader = New AR.PageHeader With {.Name = "PageHeader", .Height = 0.22!}
        Me.ClientIdField = New AR.TextBox With {.Name = "ClientIdField", .Left = 0!, .Top = 0!, .Width = 1.3!, .Height = 0.18!, .Text = "Personas kods", .Style = Ma}
        Me.ClientNameField = New AR.TextBox With {.Name = "ClientNameField", .Left = 1.3!, .Top = 0!, .Width = 3.3!, .Height = 0.18!, .Text = "Vārds, uzvārds", .Style = Ma}
        Me.Label4 = New AR.Label With {.Name = "Label4", .Left = 4.6!, .Top = 0!, .Width = 1.2!, .Height = 0.18!, .Text = "Datums", .Style = Vi}
        Me.Label5 = New AR.Label With {.Name = "Label5", .Left = 5.8!, .Top = 0!, .Width = 1.3!, .Height = 0.18!, .Text = "Statusa kods", .Style = Vi}
        Me.Label99 = New AR.Label With {.Name = "Label99", .Left = 0!, .Top = 0.2!, .Width = 3.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label100 = New AR.Label With {.Name = "Label100", .Left = 3.6!, .Top = 0.2!, .Width = 3.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Line14 = New AR.Line With {.Name = "Line14", .Left = 0!, .Top = 0.19!, .Width = 7.1!, .Height = 0!, .X1 = 0!, .Y1 = 0.19!, .X2 = 7.1!, .Y2 = 0.19!}
        Me.PageHeader.Controls.AddRange(New AR.ARControl() {Me.ClientIdField, Me.ClientNameField, Me.Label4, Me.Label5, Me.Label99, Me.Label100, Me.Line14})
        Me.Sections.Add(Me.PageHeader)
        Me.Detail = New AR.Detail With {.Name = "Detail", .Height = 0.18!}
        Me.DetailValueBox2 = New AR.TextBox With {.Name = "DetailValueBox2", .Left = 0!, .Top = 0!, .Width = 1.3!, .Height = 0.18!, .DataField = "2", .Text = "", .Style = Ma}
        Me.DetailValueBox6 = New AR.TextBox With {.Name = "DetailValueBox6", .Left = 1.3!, .Top = 0!, .Width = 3.3!, .Height = 0.18!, .DataField = "4", .Text = "", .Style = Ma}
        Me.DetailValueBox7 = New AR.TextBox With {.Name = "DetailValueBox7", .Left = 4.6!, .Top = 0!, .Width = 1.2!, .Height = 0.18!, .DataField = "5", .Text = "", .Style = Vi, .OutputFormat = "dd.MM.yyyy"}
        Me.DetailValueBox8 = New AR.TextBox With {.Name = "DetailValueBox8", .Left = 5.8!, .Top = 0!, .Width = 1.3!, .Height = 0.18!, .DataField = "6", .Text = "", .Style = Vi}
        Me.Detail.Controls.AddRange(New AR.ARControl() {Me.DetailValueBox2, Me.DetailValueBox6, Me.DetailValueBox7, Me.DetailValueBox8})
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
        Me.PageFooter.Controls.AddRange(New AR.ARControl() {Me.Line6, Me.Label3})
        Me.Sections.Add(Me.PageFooter)
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintWidth = 7.1!
    End Sub
End Class
