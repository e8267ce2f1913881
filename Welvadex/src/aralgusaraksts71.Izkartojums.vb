Imports AR = GrapeCity.ActiveReports.SectionReportModel

' aralgusaraksts71's designer part: the annual wage-tax statement on a landscape page, the income
' recipient and the employer beside the year's figures with their codes, and the signatures.
Partial Public Class aralgusaraksts71
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' InitializeComponent builds every header and footer control, so each label exists before any
    ''' event code sets its text.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Ma As String = "font-family: Arial; font-size: 8.25pt"
        Dim Pa As String = Ma & "; text-align: right", Vi As String = Ma & "; text-align: center"
        Dim Ki As String = "font-family: Arial; font-size: 7pt"
        Dim Ma1 As String = "font-family: Arial; font-size: 11pt; font-weight: bold", Vi1 As String = Ma1 & "; text-align: center"
        Me.PageHeader = New AR.PageHeader With {.Name = "PageHeader", .Height = 4.99!}
        Me.Label117 = New AR.Label With {.Name = "Label117", .Left = 0!, .Top = 0!, .Width = 4.5!, .Height = 0.17!, .Text = "Izsniedz ienākuma saņēmējam un Valsts ieņēmumu dienestam", .Style = Ma}
        Me.Label118 = New AR.Label With {.Name = "Label118", .Left = 7.5!, .Top = 0!, .Width = 3.16!, .Height = 0.17!, .Text = "Veidlapa saskaņā ar MK noteikumiem", .Style = Pa}
        Me.Label8 = New AR.Label With {.Name = "Label8", .Left = 2.5!, .Top = 0.15!, .Width = 5.66!, .Height = 0.22!, .Text = "PAZIŅOJUMS PAR ALGAS NODOKLI", .Style = Vi1}
        Me.Label12 = New AR.Label With {.Name = "Label12", .Left = 2.5!, .Top = 0.35!, .Width = 5.66!, .Height = 0.15!, .Text = "(par ienākumiem no darba attiecībām)", .Style = Vi}
        Me.Label9 = New AR.Label With {.Name = "Label9", .Left = 0!, .Top = 0.5!, .Width = 1.6!, .Height = 0.17!, .Text = "Valsts ieņēmumu dienesta", .Style = Ma}
        Me.Label15 = New AR.Label With {.Name = "Label15", .Left = 1.6!, .Top = 0.5!, .Width = 3.4!, .Height = 0.17!, .Text = "", .Style = Vi}
        Me.Label17 = New AR.Label With {.Name = "Label17", .Left = 5!, .Top = 0.5!, .Width = 1.2!, .Height = 0.17!, .Text = "teritoriālā iestāde", .Style = Ma}
        Me.Label10 = New AR.Label With {.Name = "Label10", .Left = 7.5!, .Top = 0.5!, .Width = 1.5!, .Height = 0.17!, .Text = "Taksācijas gads", .Style = Vi}
        Me.Label7 = New AR.Label With {.Name = "Label7", .Left = 9!, .Top = 0.5!, .Width = 1.66!, .Height = 0.2!, .Text = "", .Style = Vi1}
        Me.Label6 = New AR.Label With {.Name = "Label6", .Left = 0!, .Top = 0.85!, .Width = 5.2!, .Height = 0.17!, .Text = "Ienākuma saņēmējs", .Style = Ma1}
        Me.Label16 = New AR.Label With {.Name = "Label16", .Left = 0!, .Top = 1.04!, .Width = 3.6!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.Label23 = New AR.Label With {.Name = "Label23", .Left = 3.6!, .Top = 1.04!, .Width = 1.6!, .Height = 0.17!, .Text = "", .Style = Vi}
        Me.Label13 = New AR.Label With {.Name = "Label13", .Left = 0!, .Top = 1.23!, .Width = 3.6!, .Height = 0.17!, .Text = "(vārds, uzvārds)", .Style = Vi}
        Me.Label33 = New AR.Label With {.Name = "Label33", .Left = 3.6!, .Top = 1.23!, .Width = 1.6!, .Height = 0.17!, .Text = "(personas kods)", .Style = Vi}
        Me.Label4 = New AR.Label With {.Name = "Label4", .Left = 0!, .Top = 1.42!, .Width = 3.6!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.Label5 = New AR.Label With {.Name = "Label5", .Left = 3.6!, .Top = 1.42!, .Width = 1.6!, .Height = 0.17!, .Text = "", .Style = Vi}
        Me.Label29 = New AR.Label With {.Name = "Label29", .Left = 0!, .Top = 1.61!, .Width = 3.6!, .Height = 0.17!, .Text = "(dzīvesvietas adrese)", .Style = Vi}
        Me.Label30 = New AR.Label With {.Name = "Label30", .Left = 3.6!, .Top = 1.61!, .Width = 1.6!, .Height = 0.17!, .Text = "(dzīvesvietas kods)", .Style = Vi}
        Me.Label24 = New AR.Label With {.Name = "Label24", .Left = 0!, .Top = 1.8!, .Width = 5.2!, .Height = 0.17!, .Text = "Darba devējs (ienākuma izmaksātājs)", .Style = Ma1}
        Me.Label25 = New AR.Label With {.Name = "Label25", .Left = 0!, .Top = 1.99!, .Width = 3.6!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.Label31 = New AR.Label With {.Name = "Label31", .Left = 3.6!, .Top = 1.99!, .Width = 1.6!, .Height = 0.17!, .Text = "", .Style = Vi}
        Me.Label26 = New AR.Label With {.Name = "Label26", .Left = 0!, .Top = 2.18!, .Width = 3.6!, .Height = 0.17!, .Text = "(nosaukums)", .Style = Vi}
        Me.Label32 = New AR.Label With {.Name = "Label32", .Left = 3.6!, .Top = 2.18!, .Width = 1.6!, .Height = 0.17!, .Text = "(reģistrācijas Nr.)", .Style = Vi}
        Me.Label27 = New AR.Label With {.Name = "Label27", .Left = 0!, .Top = 2.37!, .Width = 5.2!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.Label28 = New AR.Label With {.Name = "Label28", .Left = 0!, .Top = 2.56!, .Width = 5.2!, .Height = 0.17!, .Text = "(juridiskā adrese)", .Style = Vi}
        Me.Label43 = New AR.Label With {.Name = "Label43", .Left = 0!, .Top = 2.75!, .Width = 1.8!, .Height = 0.17!, .Text = "Ienākuma veids:", .Style = Ma}
        Me.Label46 = New AR.Label With {.Name = "Label46", .Left = 1.8!, .Top = 2.75!, .Width = 3.4!, .Height = 0.17!, .Text = "Darba alga", .Style = Ma}
        Me.Label44 = New AR.Label With {.Name = "Label44", .Left = 0!, .Top = 2.94!, .Width = 1.8!, .Height = 0.17!, .Text = "Ienākuma gūšanas periods:", .Style = Ma}
        Me.Label47 = New AR.Label With {.Name = "Label47", .Left = 1.8!, .Top = 2.94!, .Width = 3.4!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.Label45 = New AR.Label With {.Name = "Label45", .Left = 0!, .Top = 3.13!, .Width = 1.8!, .Height = 0.17!, .Text = "Ienākuma izmaksas datums:", .Style = Ma}
        Me.Label48 = New AR.Label With {.Name = "Label48", .Left = 1.8!, .Top = 3.13!, .Width = 3.4!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.Label105 = New AR.Label With {.Name = "Label105", .Left = 5.5!, .Top = 0.85!, .Width = 3.3!, .Height = 0.17!, .Text = "Rādītājs", .Style = Ma1}
        Me.Label106 = New AR.Label With {.Name = "Label106", .Left = 8.8!, .Top = 0.85!, .Width = 0.5!, .Height = 0.17!, .Text = "Kods", .Style = Vi}
        Me.Label49 = New AR.Label With {.Name = "Label49", .Left = 9.3!, .Top = 0.85!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Vi}
        Me.Line74 = New AR.Line With {.Name = "Line74", .Left = 5.5!, .Top = 1.04!, .Width = 5.16!, .Height = 0!, .X1 = 5.5!, .Y1 = 1.04!, .X2 = 10.66!, .Y2 = 1.04!}
        Me.Label50 = New AR.Label With {.Name = "Label50", .Left = 5.5!, .Top = 1.08!, .Width = 3.3!, .Height = 0.17!, .Text = "Bruto ieņēmumi", .Style = Ma}
        Me.Label51 = New AR.Label With {.Name = "Label51", .Left = 8.8!, .Top = 1.08!, .Width = 0.5!, .Height = 0.17!, .Text = "01", .Style = Vi}
        Me.Label52 = New AR.Label With {.Name = "Label52", .Left = 9.3!, .Top = 1.08!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Label53 = New AR.Label With {.Name = "Label53", .Left = 5.5!, .Top = 1.28!, .Width = 3.3!, .Height = 0.17!, .Text = "Neapliekamie ienākumi", .Style = Ma}
        Me.Label54 = New AR.Label With {.Name = "Label54", .Left = 8.8!, .Top = 1.28!, .Width = 0.5!, .Height = 0.17!, .Text = "02", .Style = Vi}
        Me.Label55 = New AR.Label With {.Name = "Label55", .Left = 9.3!, .Top = 1.28!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Line75 = New AR.Line With {.Name = "Line75", .Left = 5.5!, .Top = 1.48!, .Width = 5.16!, .Height = 0!, .X1 = 5.5!, .Y1 = 1.48!, .X2 = 10.66!, .Y2 = 1.48!}
        Me.Label56 = New AR.Label With {.Name = "Label56", .Left = 5.5!, .Top = 1.48!, .Width = 3.3!, .Height = 0.17!, .Text = "Neapliekamais minimums", .Style = Ma}
        Me.Label57 = New AR.Label With {.Name = "Label57", .Left = 8.8!, .Top = 1.48!, .Width = 0.5!, .Height = 0.17!, .Text = "03", .Style = Vi}
        Me.Label58 = New AR.Label With {.Name = "Label58", .Left = 9.3!, .Top = 1.48!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Label59 = New AR.Label With {.Name = "Label59", .Left = 5.5!, .Top = 1.68!, .Width = 3.3!, .Height = 0.17!, .Text = "Atvieglojumi par apgādājamiem", .Style = Ma}
        Me.Label60 = New AR.Label With {.Name = "Label60", .Left = 8.8!, .Top = 1.68!, .Width = 0.5!, .Height = 0.17!, .Text = "04", .Style = Vi}
        Me.Label61 = New AR.Label With {.Name = "Label61", .Left = 9.3!, .Top = 1.68!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Line76 = New AR.Line With {.Name = "Line76", .Left = 5.5!, .Top = 1.88!, .Width = 5.16!, .Height = 0!, .X1 = 5.5!, .Y1 = 1.88!, .X2 = 10.66!, .Y2 = 1.88!}
        Me.Label62 = New AR.Label With {.Name = "Label62", .Left = 5.5!, .Top = 1.88!, .Width = 3.3!, .Height = 0.17!, .Text = "Papildu atvieglojumi", .Style = Ma}
        Me.Label66 = New AR.Label With {.Name = "Label66", .Left = 8.8!, .Top = 1.88!, .Width = 0.5!, .Height = 0.17!, .Text = "05", .Style = Vi}
        Me.Label70 = New AR.Label With {.Name = "Label70", .Left = 9.3!, .Top = 1.88!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Label63 = New AR.Label With {.Name = "Label63", .Left = 5.7!, .Top = 2.08!, .Width = 3.1!, .Height = 0.15!, .Text = "(invaliditāte, politiski represētā persona,", .Style = Ki}
        Me.Label64 = New AR.Label With {.Name = "Label64", .Left = 5.7!, .Top = 2.23!, .Width = 2.7!, .Height = 0.15!, .Text = "nacionālās pretošanās kustības dalībnieks); kods:", .Style = Ki}
        Me.Label69 = New AR.Label With {.Name = "Label69", .Left = 8.4!, .Top = 2.23!, .Width = 0.4!, .Height = 0.15!, .Text = "", .Style = Vi}
        Me.Label73 = New AR.Label With {.Name = "Label73", .Left = 5.5!, .Top = 2.38!, .Width = 3.3!, .Height = 0.17!, .Text = "Valsts sociālās apdrošināšanas iemaksas", .Style = Ma}
        Me.Label67 = New AR.Label With {.Name = "Label67", .Left = 8.8!, .Top = 2.38!, .Width = 0.5!, .Height = 0.17!, .Text = "06", .Style = Vi}
        Me.Label79 = New AR.Label With {.Name = "Label79", .Left = 9.3!, .Top = 2.38!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Line77 = New AR.Line With {.Name = "Line77", .Left = 5.5!, .Top = 2.58!, .Width = 5.16!, .Height = 0!, .X1 = 5.5!, .Y1 = 2.58!, .X2 = 10.66!, .Y2 = 2.58!}
        Me.Label74 = New AR.Label With {.Name = "Label74", .Left = 5.5!, .Top = 2.58!, .Width = 3.3!, .Height = 0.17!, .Text = "Iemaksas privātajos pensiju fondos", .Style = Ma}
        Me.Label68 = New AR.Label With {.Name = "Label68", .Left = 8.8!, .Top = 2.58!, .Width = 0.5!, .Height = 0.17!, .Text = "07", .Style = Vi}
        Me.Label80 = New AR.Label With {.Name = "Label80", .Left = 9.3!, .Top = 2.58!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Label75 = New AR.Label With {.Name = "Label75", .Left = 5.5!, .Top = 2.78!, .Width = 3.3!, .Height = 0.17!, .Text = "Attaisnotie izdevumi", .Style = Ma}
        Me.Label77 = New AR.Label With {.Name = "Label77", .Left = 8.8!, .Top = 2.78!, .Width = 0.5!, .Height = 0.17!, .Text = "08", .Style = Vi}
        Me.Label81 = New AR.Label With {.Name = "Label81", .Left = 9.3!, .Top = 2.78!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Line78 = New AR.Line With {.Name = "Line78", .Left = 5.5!, .Top = 2.98!, .Width = 5.16!, .Height = 0!, .X1 = 5.5!, .Y1 = 2.98!, .X2 = 10.66!, .Y2 = 2.98!}
        Me.Label82 = New AR.Label With {.Name = "Label82", .Left = 5.5!, .Top = 2.98!, .Width = 3.3!, .Height = 0.17!, .Text = "Ienākums, no kura aprēķināts nodoklis", .Style = Ma}
        Me.Label78 = New AR.Label With {.Name = "Label78", .Left = 8.8!, .Top = 2.98!, .Width = 0.5!, .Height = 0.17!, .Text = "09", .Style = Vi}
        Me.Label84 = New AR.Label With {.Name = "Label84", .Left = 9.3!, .Top = 2.98!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Label85 = New AR.Label With {.Name = "Label85", .Left = 5.5!, .Top = 3.18!, .Width = 3.3!, .Height = 0.17!, .Text = "Ieturētais nodoklis", .Style = Ma}
        Me.Label83 = New AR.Label With {.Name = "Label83", .Left = 8.8!, .Top = 3.18!, .Width = 0.5!, .Height = 0.17!, .Text = "10", .Style = Vi}
        Me.Label87 = New AR.Label With {.Name = "Label87", .Left = 9.3!, .Top = 3.18!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Line79 = New AR.Line With {.Name = "Line79", .Left = 5.5!, .Top = 3.38!, .Width = 5.16!, .Height = 0!, .X1 = 5.5!, .Y1 = 3.38!, .X2 = 10.66!, .Y2 = 3.38!}
        Me.Label99 = New AR.Label With {.Name = "Label99", .Left = 5.5!, .Top = 3.38!, .Width = 3.3!, .Height = 0.17!, .Text = "Nodokļa summa, kas pārskaitīta budžetā", .Style = Ma}
        Me.Label86 = New AR.Label With {.Name = "Label86", .Left = 8.8!, .Top = 3.38!, .Width = 0.5!, .Height = 0.17!, .Text = "11", .Style = Vi}
        Me.Label90 = New AR.Label With {.Name = "Label90", .Left = 9.3!, .Top = 3.38!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Label100 = New AR.Label With {.Name = "Label100", .Left = 5.5!, .Top = 3.58!, .Width = 3.3!, .Height = 0.17!, .Text = "Ienākums, no kura nodoklis nav ieturēts", .Style = Ma}
        Me.Label89 = New AR.Label With {.Name = "Label89", .Left = 8.8!, .Top = 3.58!, .Width = 0.5!, .Height = 0.17!, .Text = "12", .Style = Vi}
        Me.Label108 = New AR.Label With {.Name = "Label108", .Left = 9.3!, .Top = 3.58!, .Width = 1.36!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Line80 = New AR.Line With {.Name = "Line80", .Left = 5.5!, .Top = 3.78!, .Width = 5.16!, .Height = 0!, .X1 = 5.5!, .Y1 = 3.78!, .X2 = 10.66!, .Y2 = 3.78!}
        Me.Line81 = New AR.Line With {.Name = "Line81", .Left = 5.5!, .Top = 3.78!, .Width = 5.16!, .Height = 0!, .X1 = 5.5!, .Y1 = 3.78!, .X2 = 10.66!, .Y2 = 3.78!}
        Me.Label101 = New AR.Label With {.Name = "Label101", .Left = 0!, .Top = 3.93!, .Width = 2.8!, .Height = 0.17!, .Text = "Datums: ____.gada ___. ____________", .Style = Ma}
        Me.Label102 = New AR.Label With {.Name = "Label102", .Left = 0.9!, .Top = 4.38!, .Width = 0.5!, .Height = 0.17!, .Text = "Z.v.", .Style = Ma}
        Me.Label103 = New AR.Label With {.Name = "Label103", .Left = 3!, .Top = 3.93!, .Width = 1.2!, .Height = 0.17!, .Text = "Vadītājs:", .Style = Ma}
        Me.Label94 = New AR.Label With {.Name = "Label94", .Left = 4.2!, .Top = 3.93!, .Width = 3!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Line71 = New AR.Line With {.Name = "Line71", .Left = 4.2!, .Top = 4.1!, .Width = 3!, .Height = 0!, .X1 = 4.2!, .Y1 = 4.1!, .X2 = 7.2!, .Y2 = 4.1!}
        Me.Label104 = New AR.Label With {.Name = "Label104", .Left = 3!, .Top = 4.18!, .Width = 1.2!, .Height = 0.17!, .Text = "Izpildītājs:", .Style = Ma}
        Me.Label96 = New AR.Label With {.Name = "Label96", .Left = 4.2!, .Top = 4.18!, .Width = 3!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.Line72 = New AR.Line With {.Name = "Line72", .Left = 4.2!, .Top = 4.35!, .Width = 3!, .Height = 0!, .X1 = 4.2!, .Y1 = 4.35!, .X2 = 7.2!, .Y2 = 4.35!}
        Me.Label97 = New AR.Label With {.Name = "Label97", .Left = 3!, .Top = 4.43!, .Width = 1.8!, .Height = 0.17!, .Text = "Izpildītāja tālruņa numurs:", .Style = Ma}
        Me.Label98 = New AR.Label With {.Name = "Label98", .Left = 4.8!, .Top = 4.43!, .Width = 2.4!, .Height = 0.17!, .Text = "", .Style = Vi}
        Me.Line73 = New AR.Line With {.Name = "Line73", .Left = 4.8!, .Top = 4.6!, .Width = 2.4!, .Height = 0!, .X1 = 4.8!, .Y1 = 4.6!, .X2 = 7.2!, .Y2 = 4.6!}
        Me.Label107 = New AR.Label With {.Name = "Label107", .Left = 7.5!, .Top = 3.93!, .Width = 3.16!, .Height = 0.17!, .Text = "Ienākuma saņēmēja paraksts:", .Style = Ma}
        Me.Label109 = New AR.Label With {.Name = "Label109", .Left = 7.5!, .Top = 4.18!, .Width = 3.16!, .Height = 0.17!, .Text = "_______________________", .Style = Ma}
        Me.Label110 = New AR.Label With {.Name = "Label110", .Left = 7.5!, .Top = 4.43!, .Width = 3.16!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.Label111 = New AR.Label With {.Name = "Label111", .Left = 7.5!, .Top = 4.6!, .Width = 3.16!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.Label112 = New AR.Label With {.Name = "Label112", .Left = 0!, .Top = 4.6!, .Width = 2.8!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.Label113 = New AR.Label With {.Name = "Label113", .Left = 3!, .Top = 4.6!, .Width = 1.2!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.Label115 = New AR.Label With {.Name = "Label115", .Left = 0!, .Top = 4.77!, .Width = 10.66!, .Height = 0.17!, .Text = "", .Style = Ma}
        Me.PageHeader.Controls.AddRange(New AR.ARControl() {Me.Label117, Me.Label118, Me.Label8, Me.Label12, Me.Label9, Me.Label15, Me.Label17, Me.Label10, Me.Label7, Me.Label6, Me.Label16, Me.Label23, Me.Label13, Me.Label33, Me.Label4, Me.Label5, Me.Label29, Me.Label30, Me.Label24, Me.Label25, Me.Label31, Me.Label26, Me.Label32, Me.Label27, Me.Label28, Me.Label43, Me.Label46, Me.Label44, Me.Label47, Me.Label45, Me.Label48, Me.Label105, Me.Label106, Me.Label49, Me.Line74, Me.Label50, Me.Label51, Me.Label52, Me.Label53, Me.Label54, Me.Label55, Me.Line75, Me.Label56, Me.Label57, Me.Label58, Me.Label59, Me.Label60, Me.Label61, Me.Line76, Me.Label62, Me.Label66, Me.Label70, Me.Label63, Me.Label64, Me.Label69, Me.Label73, Me.Label67, Me.Label79, Me.Line77, Me.Label74, Me.Label68, Me.Label80, Me.Label75, Me.Label77, Me.Label81, Me.Line78, Me.Label82, Me.Label78, Me.Label84, Me.Label85, Me.Label83, Me.Label87, Me.Line79, Me.Label99, Me.Label86, Me.Label90, Me.Label100, Me.Label89, Me.Label108, Me.Line80, Me.Line81, Me.Label101, Me.Label102, Me.Label103, Me.Label94, Me.Line71, Me.Label104, Me.Label96, Me.Line72, Me.Label97, Me.Label98, Me.Line73, Me.Label107, Me.Label109, Me.Label110, Me.Label111, Me.Label112, Me.Label113, Me.Label115})
        Me.Sections.Add(Me.PageHeader)
        Me.Detail = New AR.Detail With {.Name = "Detail", .Height = 0!}
        Me.Sections.Add(Me.Detail)
        Me.PageFooter = New AR.PageFooter With {.Name = "PageFooter", .Height = 0.2!}
        Me.Line6 = New AR.Line With {.Name = "Line6", .Left = 0!, .Top = 0!, .Width = 10.66!, .Height = 0!, .X1 = 0!, .Y1 = 0!, .X2 = 10.66!, .Y2 = 0!}
        Me.Label3 = New AR.Label With {.Name = "Label3", .Left = 5!, .Top = 0.01!, .Width = 5.66!, .Height = 0.17!, .Text = "", .Style = Pa}
        Me.PageFooter.Controls.AddRange(New AR.ARControl() {Me.Line6, Me.Label3})
        Me.Sections.Add(Me.PageFooter)
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintWidth = 10.66!
    End Sub
End Class
