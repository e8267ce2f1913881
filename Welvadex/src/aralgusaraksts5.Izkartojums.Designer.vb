Imports AR = GrapeCity.ActiveReports.SectionReportModel

' aralgusaraksts5's designer part: the employee's annual pay card, one row a month, laid out as the
' pay list (aralgusaraksts) under the card's header: the employee's data and events.
Partial Public Class aralgusaraksts5
    Inherits GrapeCity.ActiveReports.SectionReport

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Ma As String = "font-family: Arial; font-size: 8.25pt"
        Dim Pa As String = Ma & "; text-align: right", Vi As String = Ma & "; text-align: center"
        Dim Ma1 As String = "font-family: Arial; font-size: 11pt; font-weight: bold", Vi1 As String = Ma1 & "; text-align: center"
        Me.ReportHeader = New AR.ReportHeader With {.Name = "ReportHeader", .Height = 2.15!}
        Me.Label18 = New AR.Label With {.Name = "Label18", .Left = 0!, .Top = 0!, .Width = 7!, .Height = 0.16!, .Text = "Uzņēm., organiz. nosaukums:", .Style = Ma}
        Me.Label24 = New AR.Label With {.Name = "Label24", .Left = 2.5!, .Top = 0.22!, .Width = 4.2!, .Height = 0.22!, .Text = "DARBINIEKA ALGU KARTĪTE PAR", .Style = Vi1}
        Me.Label20 = New AR.Label With {.Name = "Label20", .Left = 6.7!, .Top = 0.22!, .Width = 0.5!, .Height = 0.22!, .Text = "", .Style = Vi1}
        Me.Label27 = New AR.Label With {.Name = "Label27", .Left = 7.2!, .Top = 0.22!, .Width = 0.6!, .Height = 0.22!, .Text = ".GADU", .Style = Ma1}
        Me.Label28 = New AR.Label With {.Name = "Label28", .Left = 0!, .Top = 0.55!, .Width = 1.6!, .Height = 0.16!, .Text = "Vārds, uzvārds:", .Style = Ma}
        Me.Label1 = New AR.Label With {.Name = "Label1", .Left = 1.6!, .Top = 0.55!, .Width = 3.6!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label31 = New AR.Label With {.Name = "Label31", .Left = 5.4!, .Top = 0.55!, .Width = 1.7!, .Height = 0.16!, .Text = "Personas kods:", .Style = Ma}
        Me.Label17 = New AR.Label With {.Name = "Label17", .Left = 7.1!, .Top = 0.55!, .Width = 3.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label16 = New AR.Label With {.Name = "Label16", .Left = 0!, .Top = 0.72!, .Width = 1.6!, .Height = 0.16!, .Text = "Adrese:", .Style = Ma}
        Me.Label29 = New AR.Label With {.Name = "Label29", .Left = 1.6!, .Top = 0.72!, .Width = 3.6!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label19 = New AR.Label With {.Name = "Label19", .Left = 5.4!, .Top = 0.72!, .Width = 1.7!, .Height = 0.16!, .Text = "Struktūrvienība:", .Style = Ma}
        Me.Label59 = New AR.Label With {.Name = "Label59", .Left = 7.1!, .Top = 0.72!, .Width = 3.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label22 = New AR.Label With {.Name = "Label22", .Left = 0!, .Top = 0.89!, .Width = 1.6!, .Height = 0.16!, .Text = "Amats:", .Style = Ma}
        Me.Label30 = New AR.Label With {.Name = "Label30", .Left = 1.6!, .Top = 0.89!, .Width = 3.6!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label26 = New AR.Label With {.Name = "Label26", .Left = 5.4!, .Top = 0.89!, .Width = 1.7!, .Height = 0.16!, .Text = "Profesijas kods:", .Style = Ma}
        Me.Label53 = New AR.Label With {.Name = "Label53", .Left = 7.1!, .Top = 0.89!, .Width = 3.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label54 = New AR.Label With {.Name = "Label54", .Left = 0!, .Top = 1.06!, .Width = 1.6!, .Height = 0.16!, .Text = "Mēnešalga:", .Style = Ma}
        Me.Label57 = New AR.Label With {.Name = "Label57", .Left = 1.6!, .Top = 1.06!, .Width = 3.6!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label52 = New AR.Label With {.Name = "Label52", .Left = 5.4!, .Top = 1.06!, .Width = 1.7!, .Height = 0.16!, .Text = "Stundas likme:", .Style = Ma}
        Me.Label55 = New AR.Label With {.Name = "Label55", .Left = 7.1!, .Top = 1.06!, .Width = 3.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label56 = New AR.Label With {.Name = "Label56", .Left = 0!, .Top = 1.23!, .Width = 1.6!, .Height = 0.16!, .Text = "Algas nodokļa grāmatiņa:", .Style = Ma}
        Me.Label25 = New AR.Label With {.Name = "Label25", .Left = 1.6!, .Top = 1.23!, .Width = 3.6!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label58 = New AR.Label With {.Name = "Label58", .Left = 5.4!, .Top = 1.23!, .Width = 1.7!, .Height = 0.16!, .Text = "Personas kods grāmatiņā:", .Style = Ma}
        Me.Label21 = New AR.Label With {.Name = "Label21", .Left = 7.1!, .Top = 1.23!, .Width = 3.5!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label60 = New AR.Label With {.Name = "Label60", .Left = 0!, .Top = 1.4!, .Width = 1.6!, .Height = 0.16!, .Text = "Teritorijas kods:", .Style = Ma}
        Me.Label23 = New AR.Label With {.Name = "Label23", .Left = 1.6!, .Top = 1.4!, .Width = 3.6!, .Height = 0.16!, .Text = "", .Style = Ma}
        Me.Label61 = New AR.Label With {.Name = "Label61", .Left = 0!, .Top = 1.65!, .Width = 1.2!, .Height = 0.16!, .Text = "Datums", .Style = Ma}
        Me.Label62 = New AR.Label With {.Name = "Label62", .Left = 1.2!, .Top = 1.65!, .Width = 2.4!, .Height = 0.16!, .Text = "Dokuments", .Style = Ma}
        Me.Label63 = New AR.Label With {.Name = "Label63", .Left = 3.6!, .Top = 1.65!, .Width = 4.5!, .Height = 0.16!, .Text = "Notikums", .Style = Ma}
        Me.Label64 = New AR.Label With {.Name = "Label64", .Left = 8.1!, .Top = 1.65!, .Width = 2.5!, .Height = 0.16!, .Text = "Piezīmes", .Style = Ma}
        Me.Line1 = New AR.Line With {.Name = "Line1", .Left = 0!, .Top = 1.82!, .Width = 10.63!, .Height = 0!, .X1 = 0!, .Y1 = 1.82!, .X2 = 10.63!, .Y2 = 1.82!}
        Me.TextBox1 = New AR.TextBox With {.Name = "TextBox1", .Left = 0!, .Top = 1.85!, .Width = 1.2!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.TextBox2 = New AR.TextBox With {.Name = "TextBox2", .Left = 1.2!, .Top = 1.85!, .Width = 2.4!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.TextBox3 = New AR.TextBox With {.Name = "TextBox3", .Left = 3.6!, .Top = 1.85!, .Width = 4.5!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.TextBox4 = New AR.TextBox With {.Name = "TextBox4", .Left = 8.1!, .Top = 1.85!, .Width = 2.5!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.ReportHeader.Controls.AddRange(New AR.ARControl() {Me.Label18, Me.Label24, Me.Label20, Me.Label27, Me.Label28, Me.Label1, Me.Label31, Me.Label17, Me.Label16, Me.Label29, Me.Label19, Me.Label59, Me.Label22, Me.Label30, Me.Label26, Me.Label53, Me.Label54, Me.Label57, Me.Label52, Me.Label55, Me.Label56, Me.Label25, Me.Label58, Me.Label21, Me.Label60, Me.Label23, Me.Label61, Me.Label62, Me.Label63, Me.Label64, Me.Line1, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4})
        Me.Sections.Add(Me.ReportHeader)
        Me.PageHeader = New AR.PageHeader With {.Name = "PageHeader", .Height = 0.8125!}
        Me.Label2 = New AR.Label With {.Name = "Label2", .Left = 0!, .Top = 0!, .Width = 1.1812!, .Height = 0.7875!, .Text = "Mēnesis", .Style = Vi}
        Me.Label6 = New AR.Label With {.Name = "Label6", .Left = 1.1812!, .Top = 0!, .Width = 0.4917!, .Height = 0.7875!, .Text = "Fakt./ plānotās dienas vai stundas", .Style = Vi}
        Me.Label7 = New AR.Label With {.Name = "Label7", .Left = 1.6729!, .Top = 0!, .Width = 0.591!, .Height = 0.7875!, .Text = "Aprēķinātā alga par dienām vai stundām", .Style = Vi}
        Me.Label8 = New AR.Label With {.Name = "Label8", .Left = 2.2639!, .Top = 0!, .Width = 0.3937!, .Height = 0.3937!, .Text = "Pie- maksa", .Style = Vi}
        Me.Label9 = New AR.Label With {.Name = "Label9", .Left = 2.2639!, .Top = 0.3937!, .Width = 0.3937!, .Height = 0.3937!, .Text = "Sli- mības apm.", .Style = Vi}
        Me.Label10 = New AR.Label With {.Name = "Label10", .Left = 2.6576!, .Top = 0!, .Width = 0.3937!, .Height = 0.7875!, .Text = "Atva- ļinā- juma ap- maksa", .Style = Vi}
        Me.Label11 = New AR.Label With {.Name = "Label11", .Left = 3.0514!, .Top = 0!, .Width = 0.3937!, .Height = 0.3937!, .Text = "Virsst. ap- maksa", .Style = Vi}
        Me.Label12 = New AR.Label With {.Name = "Label12", .Left = 4.8229!, .Top = 0!, .Width = 0.4924!, .Height = 0.7875!, .Text = "Darba ņēmēja un devēja VSAOI", .Style = Vi}
        Me.Label13 = New AR.Label With {.Name = "Label13", .Left = 6.2007!, .Top = 0!, .Width = 0.3937!, .Height = 0.3937!, .Text = "Neapl.m. invalīd.", .Style = Vi}
        Me.Label14 = New AR.Label With {.Name = "Label14", .Left = 6.9882!, .Top = 0!, .Width = 0.5903!, .Height = 0.3937!, .Text = "ienāk., no kura ietur IIN", .Style = Vi}
        Me.Label15 = New AR.Label With {.Name = "Label15", .Left = 9.6458!, .Top = 0!, .Width = 0.984!, .Height = 0.7875!, .Text = "Piezīmes", .Style = Vi}
        Me.Label32 = New AR.Label With {.Name = "Label32", .Left = 3.0514!, .Top = 0.3937!, .Width = 0.3937!, .Height = 0.3937!, .Text = "Naktss. ap- maksa", .Style = Vi}
        Me.Label33 = New AR.Label With {.Name = "Label33", .Left = 3.4451!, .Top = 0!, .Width = 0.3937!, .Height = 0.3937!, .Text = "Iemak- sas pens.f.", .Style = Vi}
        Me.Label34 = New AR.Label With {.Name = "Label34", .Left = 3.4451!, .Top = 0.3937!, .Width = 0.3937!, .Height = 0.3937!, .Text = "Citi ienā- kumi", .Style = Vi}
        Me.Label35 = New AR.Label With {.Name = "Label35", .Left = 3.8389!, .Top = 0!, .Width = 0.3931!, .Height = 0.7875!, .Text = "Ne- aplie- kamie ienā- kumi", .Style = Vi}
        Me.Label36 = New AR.Label With {.Name = "Label36", .Left = 4.2319!, .Top = 0!, .Width = 0.591!, .Height = 0.7875!, .Text = "BRUTO kopā", .Style = Vi}
        Me.Label37 = New AR.Label With {.Name = "Label37", .Left = 5.3153!, .Top = 0!, .Width = 0.4917!, .Height = 0.3937!, .Text = "Ne- apliek. minim.", .Style = Vi}
        Me.Label38 = New AR.Label With {.Name = "Label38", .Left = 5.3153!, .Top = 0.3937!, .Width = 0.4917!, .Height = 0.3937!, .Text = "Neapl. min.par apgād.", .Style = Vi}
        Me.Label39 = New AR.Label With {.Name = "Label39", .Left = 5.8069!, .Top = 0!, .Width = 0.3937!, .Height = 0.3937!, .Text = "Neapl. m.polit.repr.p.", .Style = Vi}
        Me.Label40 = New AR.Label With {.Name = "Label40", .Left = 5.8069!, .Top = 0.3937!, .Width = 0.3937!, .Height = 0.3937!, .Text = "Neapl. m.nac.pret.k.d.", .Style = Vi}
        Me.Label41 = New AR.Label With {.Name = "Label41", .Left = 6.2007!, .Top = 0.3937!, .Width = 0.3937!, .Height = 0.3937!, .Text = "Attaisn izdevu- mi", .Style = Vi}
        Me.Label42 = New AR.Label With {.Name = "Label42", .Left = 6.5944!, .Top = 0!, .Width = 0.3937!, .Height = 0.7875!, .Text = "Neapl. iemak. pensiju fondā", .Style = Vi}
        Me.Label43 = New AR.Label With {.Name = "Label43", .Left = 6.9882!, .Top = 0.3937!, .Width = 0.5903!, .Height = 0.3937!, .Text = "Iedzīv. ienāk. nodoklis", .Style = Vi}
        Me.Label44 = New AR.Label With {.Name = "Label44", .Left = 7.5785!, .Top = 0!, .Width = 0.3937!, .Height = 0.3937!, .Text = "Iemak- sas pens.f.", .Style = Vi}
        Me.Label45 = New AR.Label With {.Name = "Label45", .Left = 7.5785!, .Top = 0.3937!, .Width = 0.3937!, .Height = 0.3937!, .Text = "At- vilkumi", .Style = Vi}
        Me.Label46 = New AR.Label With {.Name = "Label46", .Left = 7.9722!, .Top = 0!, .Width = 0.4924!, .Height = 0.7875!, .Text = "Avanss", .Style = Vi}
        Me.Label47 = New AR.Label With {.Name = "Label47", .Left = 8.4646!, .Top = 0!, .Width = 0.5903!, .Height = 0.7875!, .Text = "IETURĒ- JUMI kopā", .Style = Vi}
        Me.Label48 = New AR.Label With {.Name = "Label48", .Left = 9.0549!, .Top = 0!, .Width = 0.591!, .Height = 0.7875!, .Text = "IZMAKSA", .Style = Vi}
        Me.PageHeader.Controls.AddRange(New AR.ARControl() {Me.Label2, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Label32, Me.Label33, Me.Label34, Me.Label35, Me.Label36, Me.Label37, Me.Label38, Me.Label39, Me.Label40, Me.Label41, Me.Label42, Me.Label43, Me.Label44, Me.Label45, Me.Label46, Me.Label47, Me.Label48})
        Me.Sections.Add(Me.PageHeader)
        Me.Detail = New AR.Detail With {.Name = "Detail", .Height = 0.3958!}
        Me.TextBox210 = New AR.TextBox With {.Name = "TextBox210", .Left = 0!, .Top = 0!, .Width = 1.1812!, .Height = 0.1965!, .DataField = "2", .Style = Ma}
        Me.TextBox6 = New AR.TextBox With {.Name = "TextBox6", .Left = 1.1812!, .Top = 0!, .Width = 0.1965!, .Height = 0.1965!, .DataField = "4", .Style = Vi}
        Me.TextBox8 = New AR.TextBox With {.Name = "TextBox8", .Left = 1.6729!, .Top = 0!, .Width = 0.591!, .Height = 0.1965!, .DataField = "7", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox9 = New AR.TextBox With {.Name = "TextBox9", .Left = 1.6729!, .Top = 0.1965!, .Width = 0.591!, .Height = 0.1972!, .DataField = "8", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox10 = New AR.TextBox With {.Name = "TextBox10", .Left = 2.2639!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "9", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox11 = New AR.TextBox With {.Name = "TextBox11", .Left = 2.2639!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "10", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox12 = New AR.TextBox With {.Name = "TextBox12", .Left = 3.0514!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "12", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox13 = New AR.TextBox With {.Name = "TextBox13", .Left = 2.6576!, .Top = 0!, .Width = 0.3937!, .Height = 0.3937!, .DataField = "11", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox14 = New AR.TextBox With {.Name = "TextBox14", .Left = 3.0514!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "13", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox17 = New AR.TextBox With {.Name = "TextBox17", .Left = 3.4451!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "14", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox18 = New AR.TextBox With {.Name = "TextBox18", .Left = 3.4451!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "15", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox19 = New AR.TextBox With {.Name = "TextBox19", .Left = 3.8389!, .Top = 0!, .Width = 0.3931!, .Height = 0.3937!, .DataField = "16", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox20 = New AR.TextBox With {.Name = "TextBox20", .Left = 4.2319!, .Top = 0!, .Width = 0.591!, .Height = 0.3937!, .DataField = "17", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox21 = New AR.TextBox With {.Name = "TextBox21", .Left = 4.8229!, .Top = 0!, .Width = 0.4924!, .Height = 0.1965!, .DataField = "18", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox22 = New AR.TextBox With {.Name = "TextBox22", .Left = 4.8229!, .Top = 0.1965!, .Width = 0.4924!, .Height = 0.1972!, .DataField = "19", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox23 = New AR.TextBox With {.Name = "TextBox23", .Left = 5.3153!, .Top = 0!, .Width = 0.4917!, .Height = 0.1965!, .DataField = "20", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox24 = New AR.TextBox With {.Name = "TextBox24", .Left = 5.3153!, .Top = 0.1965!, .Width = 0.4917!, .Height = 0.1972!, .DataField = "21", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox25 = New AR.TextBox With {.Name = "TextBox25", .Left = 5.8069!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "22", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox26 = New AR.TextBox With {.Name = "TextBox26", .Left = 5.8069!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "23", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox27 = New AR.TextBox With {.Name = "TextBox27", .Left = 6.2007!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "24", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox28 = New AR.TextBox With {.Name = "TextBox28", .Left = 6.2007!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "25", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox29 = New AR.TextBox With {.Name = "TextBox29", .Left = 6.5944!, .Top = 0!, .Width = 0.3937!, .Height = 0.3937!, .DataField = "26", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox30 = New AR.TextBox With {.Name = "TextBox30", .Left = 6.9882!, .Top = 0!, .Width = 0.5903!, .Height = 0.1965!, .DataField = "27", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox31 = New AR.TextBox With {.Name = "TextBox31", .Left = 6.9882!, .Top = 0.1965!, .Width = 0.5903!, .Height = 0.1972!, .DataField = "28", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox32 = New AR.TextBox With {.Name = "TextBox32", .Left = 7.5785!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "29", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox33 = New AR.TextBox With {.Name = "TextBox33", .Left = 7.5785!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "30", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox34 = New AR.TextBox With {.Name = "TextBox34", .Left = 7.9722!, .Top = 0!, .Width = 0.4924!, .Height = 0.3937!, .DataField = "31", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox35 = New AR.TextBox With {.Name = "TextBox35", .Left = 8.4646!, .Top = 0!, .Width = 0.5903!, .Height = 0.3937!, .DataField = "32", .Style = Pa, .OutputFormat = "0.00"}
        Me.TextBox36 = New AR.TextBox With {.Name = "TextBox36", .Left = 9.0549!, .Top = 0!, .Width = 0.591!, .Height = 0.3937!, .DataField = "33", .Style = Pa, .OutputFormat = "0.00"}
        Me.Line10 = New AR.Line With {.Name = "Line10", .Left = 0!, .Top = 0!, .Width = 10.6299!, .Height = 0!, .X1 = 0!, .Y1 = 0!, .X2 = 10.6299!, .Y2 = 0!, .LineWeight = 2!}
        Me.Line11 = New AR.Line With {.Name = "Line11", .Left = 1.1812!, .Top = 0.1965!, .Width = 1.4764!, .Height = 0!, .X1 = 1.1812!, .Y1 = 0.1965!, .X2 = 2.6576!, .Y2 = 0.1965!}
        Me.Line12 = New AR.Line With {.Name = "Line12", .Left = 3.0514!, .Top = 0.1965!, .Width = 0.7875!, .Height = 0!, .X1 = 3.0514!, .Y1 = 0.1965!, .X2 = 3.8389!, .Y2 = 0.1965!}
        Me.Line13 = New AR.Line With {.Name = "Line13", .Left = 4.8229!, .Top = 0.1965!, .Width = 1.7715!, .Height = 0!, .X1 = 4.8229!, .Y1 = 0.1965!, .X2 = 6.5944!, .Y2 = 0.1965!}
        Me.Line14 = New AR.Line With {.Name = "Line14", .Left = 6.9882!, .Top = 0.1965!, .Width = 0.984!, .Height = 0!, .X1 = 6.9882!, .Y1 = 0.1965!, .X2 = 7.9722!, .Y2 = 0.1965!}
        Me.Line15 = New AR.Line With {.Name = "Line15", .Left = 0!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 0!, .Y1 = 0!, .X2 = 0!, .Y2 = 0.3937!}
        Me.Line16 = New AR.Line With {.Name = "Line16", .Left = 10.6299!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 10.6299!, .Y1 = 0!, .X2 = 10.6299!, .Y2 = 0.3937!}
        Me.TextBox7 = New AR.TextBox With {.Name = "TextBox7", .Left = 1.1812!, .Top = 0.1965!, .Width = 0.4917!, .Height = 0.1972!, .DataField = "6", .Style = Vi}
        Me.Line18 = New AR.Line With {.Name = "Line18", .Left = 1.1812!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 1.1812!, .Y1 = 0!, .X2 = 1.1812!, .Y2 = 0.3937!}
        Me.Line19 = New AR.Line With {.Name = "Line19", .Left = 1.6729!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 1.6729!, .Y1 = 0!, .X2 = 1.6729!, .Y2 = 0.3937!}
        Me.Line20 = New AR.Line With {.Name = "Line20", .Left = 2.2639!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 2.2639!, .Y1 = 0!, .X2 = 2.2639!, .Y2 = 0.3937!}
        Me.Line21 = New AR.Line With {.Name = "Line21", .Left = 2.6576!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 2.6576!, .Y1 = 0!, .X2 = 2.6576!, .Y2 = 0.3937!}
        Me.Line22 = New AR.Line With {.Name = "Line22", .Left = 9.6458!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 9.6458!, .Y1 = 0!, .X2 = 9.6458!, .Y2 = 0.3937!}
        Me.Line23 = New AR.Line With {.Name = "Line23", .Left = 9.0549!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 9.0549!, .Y1 = 0!, .X2 = 9.0549!, .Y2 = 0.3937!}
        Me.Line24 = New AR.Line With {.Name = "Line24", .Left = 8.4646!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 8.4646!, .Y1 = 0!, .X2 = 8.4646!, .Y2 = 0.3937!}
        Me.Line25 = New AR.Line With {.Name = "Line25", .Left = 7.9722!, .Top = 0.3937!, .Width = 0!, .Height = -0.3937!, .X1 = 7.9722!, .Y1 = 0.3937!, .X2 = 7.9722!, .Y2 = 0!}
        Me.Line26 = New AR.Line With {.Name = "Line26", .Left = 7.5785!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 7.5785!, .Y1 = 0!, .X2 = 7.5785!, .Y2 = 0.3937!}
        Me.Line27 = New AR.Line With {.Name = "Line27", .Left = 6.9882!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 6.9882!, .Y1 = 0!, .X2 = 6.9882!, .Y2 = 0.3937!}
        Me.Line28 = New AR.Line With {.Name = "Line28", .Left = 6.5944!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 6.5944!, .Y1 = 0!, .X2 = 6.5944!, .Y2 = 0.3937!}
        Me.Line29 = New AR.Line With {.Name = "Line29", .Left = 6.2007!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 6.2007!, .Y1 = 0!, .X2 = 6.2007!, .Y2 = 0.3937!}
        Me.Line30 = New AR.Line With {.Name = "Line30", .Left = 5.8069!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 5.8069!, .Y1 = 0!, .X2 = 5.8069!, .Y2 = 0.3937!}
        Me.Line31 = New AR.Line With {.Name = "Line31", .Left = 5.3153!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 5.3153!, .Y1 = 0!, .X2 = 5.3153!, .Y2 = 0.3937!}
        Me.Line32 = New AR.Line With {.Name = "Line32", .Left = 4.8229!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 4.8229!, .Y1 = 0!, .X2 = 4.8229!, .Y2 = 0.3937!}
        Me.Line33 = New AR.Line With {.Name = "Line33", .Left = 4.2319!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 4.2319!, .Y1 = 0!, .X2 = 4.2319!, .Y2 = 0.3937!}
        Me.Line34 = New AR.Line With {.Name = "Line34", .Left = 3.8389!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 3.8389!, .Y1 = 0!, .X2 = 3.8389!, .Y2 = 0.3937!}
        Me.Line35 = New AR.Line With {.Name = "Line35", .Left = 3.4451!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 3.4451!, .Y1 = 0!, .X2 = 3.4451!, .Y2 = 0.3937!}
        Me.Line36 = New AR.Line With {.Name = "Line36", .Left = 3.0514!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 3.0514!, .Y1 = 0!, .X2 = 3.0514!, .Y2 = 0.3937!}
        Me.TextBox38 = New AR.TextBox With {.Name = "TextBox38", .Left = 1.3778!, .Top = 0!, .Width = 0.2951!, .Height = 0.1965!, .DataField = "5", .Style = Vi}
        Me.Label50 = New AR.Label With {.Name = "Label50", .Left = 1.3778!, .Top = 0!, .Width = 0.0694!, .Height = 0.1965!, .Text = "/", .Style = Ma}
        Me.Detail.Controls.AddRange(New AR.ARControl() {Me.TextBox210, Me.TextBox6, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox11, Me.TextBox12, Me.TextBox13, Me.TextBox14, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox20, Me.TextBox21, Me.TextBox22, Me.TextBox23, Me.TextBox24, Me.TextBox25, Me.TextBox26, Me.TextBox27, Me.TextBox28, Me.TextBox29, Me.TextBox30, Me.TextBox31, Me.TextBox32, Me.TextBox33, Me.TextBox34, Me.TextBox35, Me.TextBox36, Me.Line10, Me.Line11, Me.Line12, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.TextBox7, Me.Line18, Me.Line19, Me.Line20, Me.Line21, Me.Line22, Me.Line23, Me.Line24, Me.Line25, Me.Line26, Me.Line27, Me.Line28, Me.Line29, Me.Line30, Me.Line31, Me.Line32, Me.Line33, Me.Line34, Me.Line35, Me.Line36, Me.TextBox38, Me.Label50})
        Me.Sections.Add(Me.Detail)
        Me.PageFooter = New AR.PageFooter With {.Name = "PageFooter", .Height = 0.17!}
        Me.Label4 = New AR.Label With {.Name = "Label4", .Left = 0!, .Top = 0!, .Width = 0.39!, .Height = 0.16!, .Text = "Lpp.", .Style = Ma}
        Me.Field3 = New AR.TextBox With {.Name = "Field3", .Left = 0.3153!, .Top = 0!, .Width = 0.3146!, .Height = 0.16!, .Text = "", .Style = Ma, .SummaryType = AR.SummaryType.PageCount, .SummaryRunning = AR.SummaryRunning.All}
        Me.Label5 = New AR.Label With {.Name = "Label5", .Left = 0.59!, .Top = 0!, .Width = 0.39!, .Height = 0.16!, .Text = ", kopā:", .Style = Ma}
        Me.Field4 = New AR.TextBox With {.Name = "Field4", .Left = 0.984!, .Top = 0!, .Width = 0.2!, .Height = 0.16!, .Text = "", .Style = Ma, .SummaryType = AR.SummaryType.PageCount}
        Me.Label3 = New AR.Label With {.Name = "Label3", .Left = 6.3!, .Top = 0!, .Width = 4.33!, .Height = 0.16!, .Text = "", .Style = Pa}
        Me.Line6 = New AR.Line With {.Name = "Line6", .Left = 0!, .Top = 0!, .Width = 10.63!, .Height = 0!, .X1 = 0!, .Y1 = 0!, .X2 = 10.63!, .Y2 = 0!}
        Me.PageFooter.Controls.AddRange(New AR.ARControl() {Me.Label4, Me.Field3, Me.Label5, Me.Field4, Me.Label3, Me.Line6})
        Me.Sections.Add(Me.PageFooter)
        Me.ReportFooter = New AR.ReportFooter With {.Name = "ReportFooter", .Height = 0.5!}
        Me.Line37 = New AR.Line With {.Name = "Line37", .Left = 0!, .Top = 0!, .Width = 10.6299!, .Height = 0!, .X1 = 0!, .Y1 = 0!, .X2 = 10.6299!, .Y2 = 0!, .LineWeight = 2!}
        Me.Label49 = New AR.Label With {.Name = "Label49", .Left = 0!, .Top = 0!, .Width = 1.1812!, .Height = 0.3937!, .Text = "Kopā", .Style = Pa}
        Me.TextBox37 = New AR.TextBox With {.Name = "TextBox37", .Left = 1.0826!, .Top = 0!, .Width = 0.2951!, .Height = 0.1965!, .DataField = "4", .Style = Pa, .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.Label51 = New AR.Label With {.Name = "Label51", .Left = 1.3778!, .Top = 0!, .Width = 0.0986!, .Height = 0.1965!, .Text = "/", .Style = Ma}
        Me.TextBox39 = New AR.TextBox With {.Name = "TextBox39", .Left = 1.3778!, .Top = 0!, .Width = 0.2951!, .Height = 0.1965!, .DataField = "5", .Style = Pa, .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.TextBox40 = New AR.TextBox With {.Name = "TextBox40", .Left = 1.1812!, .Top = 0.1965!, .Width = 0.4917!, .Height = 0.1972!, .DataField = "6", .Style = Vi, .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.TextBox41 = New AR.TextBox With {.Name = "TextBox41", .Left = 1.6729!, .Top = 0!, .Width = 0.591!, .Height = 0.1965!, .DataField = "7", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.TextBox42 = New AR.TextBox With {.Name = "TextBox42", .Left = 1.6729!, .Top = 0.1965!, .Width = 0.591!, .Height = 0.1972!, .DataField = "8", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.Line38 = New AR.Line With {.Name = "Line38", .Left = 0!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 0!, .Y1 = 0!, .X2 = 0!, .Y2 = 0.3937!}
        Me.Line39 = New AR.Line With {.Name = "Line39", .Left = 1.1812!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 1.1812!, .Y1 = 0!, .X2 = 1.1812!, .Y2 = 0.3937!}
        Me.Line40 = New AR.Line With {.Name = "Line40", .Left = 1.6729!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 1.6729!, .Y1 = 0!, .X2 = 1.6729!, .Y2 = 0.3937!}
        Me.ReportField43 = New AR.TextBox With {.Name = "ReportField43", .Left = 2.2639!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "9", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField44 = New AR.TextBox With {.Name = "ReportField44", .Left = 2.2639!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "10", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.Line41 = New AR.Line With {.Name = "Line41", .Left = 1.1812!, .Top = 0.1965!, .Width = 1.4764!, .Height = 0!, .X1 = 1.1812!, .Y1 = 0.1965!, .X2 = 2.6576!, .Y2 = 0.1965!}
        Me.Line42 = New AR.Line With {.Name = "Line42", .Left = 2.2639!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 2.2639!, .Y1 = 0!, .X2 = 2.2639!, .Y2 = 0.3937!}
        Me.Line43 = New AR.Line With {.Name = "Line43", .Left = 2.6576!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 2.6576!, .Y1 = 0!, .X2 = 2.6576!, .Y2 = 0.3937!}
        Me.ReportField45 = New AR.TextBox With {.Name = "ReportField45", .Left = 2.6576!, .Top = 0!, .Width = 0.3937!, .Height = 0.3937!, .DataField = "11", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.Line45 = New AR.Line With {.Name = "Line45", .Left = 3.0514!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 3.0514!, .Y1 = 0!, .X2 = 3.0514!, .Y2 = 0.3937!}
        Me.ReportField46 = New AR.TextBox With {.Name = "ReportField46", .Left = 3.0514!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "12", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField47 = New AR.TextBox With {.Name = "ReportField47", .Left = 3.0514!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "13", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField48 = New AR.TextBox With {.Name = "ReportField48", .Left = 3.4451!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "14", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField49 = New AR.TextBox With {.Name = "ReportField49", .Left = 3.4451!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "15", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField50 = New AR.TextBox With {.Name = "ReportField50", .Left = 3.8389!, .Top = 0!, .Width = 0.3931!, .Height = 0.3937!, .DataField = "16", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField51 = New AR.TextBox With {.Name = "ReportField51", .Left = 4.2319!, .Top = 0!, .Width = 0.591!, .Height = 0.3937!, .DataField = "17", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField52 = New AR.TextBox With {.Name = "ReportField52", .Left = 4.8229!, .Top = 0!, .Width = 0.4924!, .Height = 0.1965!, .DataField = "18", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField53 = New AR.TextBox With {.Name = "ReportField53", .Left = 4.8229!, .Top = 0.1965!, .Width = 0.4924!, .Height = 0.1972!, .DataField = "19", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField54 = New AR.TextBox With {.Name = "ReportField54", .Left = 5.3153!, .Top = 0!, .Width = 0.4917!, .Height = 0.1965!, .DataField = "20", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField55 = New AR.TextBox With {.Name = "ReportField55", .Left = 5.3153!, .Top = 0.1965!, .Width = 0.4917!, .Height = 0.1972!, .DataField = "21", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField56 = New AR.TextBox With {.Name = "ReportField56", .Left = 5.8069!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "22", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField57 = New AR.TextBox With {.Name = "ReportField57", .Left = 5.8069!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "23", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField58 = New AR.TextBox With {.Name = "ReportField58", .Left = 6.2007!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "24", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField59 = New AR.TextBox With {.Name = "ReportField59", .Left = 6.2007!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "25", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField60 = New AR.TextBox With {.Name = "ReportField60", .Left = 6.5944!, .Top = 0!, .Width = 0.3937!, .Height = 0.3937!, .DataField = "26", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField61 = New AR.TextBox With {.Name = "ReportField61", .Left = 6.9882!, .Top = 0!, .Width = 0.5903!, .Height = 0.1965!, .DataField = "27", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField62 = New AR.TextBox With {.Name = "ReportField62", .Left = 6.9882!, .Top = 0.1965!, .Width = 0.5903!, .Height = 0.1972!, .DataField = "28", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField63 = New AR.TextBox With {.Name = "ReportField63", .Left = 7.5785!, .Top = 0!, .Width = 0.3937!, .Height = 0.1965!, .DataField = "29", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField64 = New AR.TextBox With {.Name = "ReportField64", .Left = 7.5785!, .Top = 0.1965!, .Width = 0.3937!, .Height = 0.1972!, .DataField = "30", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField65 = New AR.TextBox With {.Name = "ReportField65", .Left = 7.9722!, .Top = 0!, .Width = 0.4924!, .Height = 0.3937!, .DataField = "31", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField66 = New AR.TextBox With {.Name = "ReportField66", .Left = 8.4646!, .Top = 0!, .Width = 0.5903!, .Height = 0.3937!, .DataField = "32", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.ReportField67 = New AR.TextBox With {.Name = "ReportField67", .Left = 9.0549!, .Top = 0!, .Width = 0.591!, .Height = 0.3937!, .DataField = "33", .Style = Pa, .OutputFormat = "0.00", .SummaryType = AR.SummaryType.GrandTotal, .SummaryRunning = AR.SummaryRunning.All}
        Me.Line46 = New AR.Line With {.Name = "Line46", .Left = 3.8389!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 3.8389!, .Y1 = 0!, .X2 = 3.8389!, .Y2 = 0.3937!}
        Me.Line47 = New AR.Line With {.Name = "Line47", .Left = 3.4451!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 3.4451!, .Y1 = 0!, .X2 = 3.4451!, .Y2 = 0.3937!}
        Me.Line48 = New AR.Line With {.Name = "Line48", .Left = 3.0514!, .Top = 0.1965!, .Width = 0.7875!, .Height = 0!, .X1 = 3.0514!, .Y1 = 0.1965!, .X2 = 3.8389!, .Y2 = 0.1965!}
        Me.Line49 = New AR.Line With {.Name = "Line49", .Left = 4.2319!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 4.2319!, .Y1 = 0!, .X2 = 4.2319!, .Y2 = 0.3937!}
        Me.Line50 = New AR.Line With {.Name = "Line50", .Left = 4.8229!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 4.8229!, .Y1 = 0!, .X2 = 4.8229!, .Y2 = 0.3937!}
        Me.Line51 = New AR.Line With {.Name = "Line51", .Left = 4.8229!, .Top = 0.1965!, .Width = 1.7715!, .Height = 0!, .X1 = 4.8229!, .Y1 = 0.1965!, .X2 = 6.5944!, .Y2 = 0.1965!}
        Me.Line52 = New AR.Line With {.Name = "Line52", .Left = 5.3153!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 5.3153!, .Y1 = 0!, .X2 = 5.3153!, .Y2 = 0.3937!}
        Me.Line53 = New AR.Line With {.Name = "Line53", .Left = 5.8069!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 5.8069!, .Y1 = 0!, .X2 = 5.8069!, .Y2 = 0.3937!}
        Me.Line54 = New AR.Line With {.Name = "Line54", .Left = 6.2007!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 6.2007!, .Y1 = 0!, .X2 = 6.2007!, .Y2 = 0.3937!}
        Me.Line55 = New AR.Line With {.Name = "Line55", .Left = 6.5944!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 6.5944!, .Y1 = 0!, .X2 = 6.5944!, .Y2 = 0.3937!}
        Me.Line56 = New AR.Line With {.Name = "Line56", .Left = 6.9882!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 6.9882!, .Y1 = 0!, .X2 = 6.9882!, .Y2 = 0.3937!}
        Me.Line57 = New AR.Line With {.Name = "Line57", .Left = 6.9882!, .Top = 0.1965!, .Width = 0.984!, .Height = 0!, .X1 = 6.9882!, .Y1 = 0.1965!, .X2 = 7.9722!, .Y2 = 0.1965!}
        Me.Line58 = New AR.Line With {.Name = "Line58", .Left = 7.5785!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 7.5785!, .Y1 = 0!, .X2 = 7.5785!, .Y2 = 0.3937!}
        Me.Line59 = New AR.Line With {.Name = "Line59", .Left = 7.9722!, .Top = 0.3937!, .Width = 0!, .Height = -0.3937!, .X1 = 7.9722!, .Y1 = 0.3937!, .X2 = 7.9722!, .Y2 = 0!}
        Me.Line60 = New AR.Line With {.Name = "Line60", .Left = 8.4646!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 8.4646!, .Y1 = 0!, .X2 = 8.4646!, .Y2 = 0.3937!}
        Me.Line61 = New AR.Line With {.Name = "Line61", .Left = 9.0549!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 9.0549!, .Y1 = 0!, .X2 = 9.0549!, .Y2 = 0.3937!}
        Me.Line62 = New AR.Line With {.Name = "Line62", .Left = 9.6458!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 9.6458!, .Y1 = 0!, .X2 = 9.6458!, .Y2 = 0.3937!}
        Me.Line63 = New AR.Line With {.Name = "Line63", .Left = 10.6299!, .Top = 0!, .Width = 0!, .Height = 0.3937!, .X1 = 10.6299!, .Y1 = 0!, .X2 = 10.6299!, .Y2 = 0.3937!}
        Me.Line44 = New AR.Line With {.Name = "Line44", .Left = 0!, .Top = 0.3937!, .Width = 10.6299!, .Height = 0!, .X1 = 0!, .Y1 = 0.3937!, .X2 = 10.6299!, .Y2 = 0.3937!}
        Me.ReportFooter.Controls.AddRange(New AR.ARControl() {Me.Line37, Me.Label49, Me.TextBox37, Me.Label51, Me.TextBox39, Me.TextBox40, Me.TextBox41, Me.TextBox42, Me.Line38, Me.Line39, Me.Line40, Me.ReportField43, Me.ReportField44, Me.Line41, Me.Line42, Me.Line43, Me.ReportField45, Me.Line45, Me.ReportField46, Me.ReportField47, Me.ReportField48, Me.ReportField49, Me.ReportField50, Me.ReportField51, Me.ReportField52, Me.ReportField53, Me.ReportField54, Me.ReportField55, Me.ReportField56, Me.ReportField57, Me.ReportField58, Me.ReportField59, Me.ReportField60, Me.ReportField61, Me.ReportField62, Me.ReportField63, Me.ReportField64, Me.ReportField65, Me.ReportField66, Me.ReportField67, Me.Line46, Me.Line47, Me.Line48, Me.Line49, Me.Line50, Me.Line51, Me.Line52, Me.Line53, Me.Line54, Me.Line55, Me.Line56, Me.Line57, Me.Line58, Me.Line59, Me.Line60, Me.Line61, Me.Line62, Me.Line63, Me.Line44})
        Me.Sections.Add(Me.ReportFooter)
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintWidth = 10.66667!
    End Sub
End Class
