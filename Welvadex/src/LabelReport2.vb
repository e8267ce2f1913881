' Fills a printed, field-per-box form from the live state of the Frmpvn09 window just before the
' report binds data. DataInitialize reads that window's combo boxes, text boxes, check box and
' IGridPVN grid, plus values returned by GetAtslega, and writes them into label controls. Codes
' and identifiers are split so that each character lands in its own label box. ReportStart
' separately passes the report to arSetPortrets. Both handlers report any runtime error through
' Kluda and then continue instead of throwing.
Partial Public Class LabelReport2
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' These eight labels are filled from IGridPVN cells or TextBox3 in DataInitialize: Label3 from
    ''' row "65" column 4, Label6/13/16/20 from sub-rows "4101", "4201", "4501" and "5101" in column
    ''' 2, Label23/27 from "5301" and "5601" in column 6, and Label9 from TextBox3.
    ''' </summary>
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Each assignment reads the form at the moment the event fires, so the values printed are
    ''' whatever the window shows then. Mid with a start position past the end of the text returns
    ''' an empty string. A short ComboBox1 text, GetAtslega result or TextBox2 text therefore leaves
    ''' the trailing boxes blank instead of failing. Characters 3 to 13 of the "PVN" value are
    ''' written twice, into two separate label sets, and its first two characters are never printed.
    ''' TextBox2 is spread over 21 boxes, so any characters beyond the 21st are dropped.
    ''' </summary>
    Private Sub arpvn09pvn_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
10:     On Error GoTo ErrorExit
20:
200:    Label122.Text = Mid(Frmpvn09.ComboBox1.Text.Trim, 1, 1)
210:    Label123.Text = Mid(Frmpvn09.ComboBox1.Text.Trim, 2, 1)
220:    Label124.Text = Mid(Frmpvn09.ComboBox1.Text.Trim, 3, 1)
230:    Label125.Text = Mid(Frmpvn09.ComboBox1.Text.Trim, 4, 1)
240:    Select Case Frmpvn09.ComboBox2.SelectedIndex
            ' The first twelve indexes print as a two-digit number split into two boxes. For
            ' example, index 2 becomes 3, formatted as "03", so Label127 gets "0" and Label128
            ' gets "3"; index 11 gives "1" and "2". Any index outside 0–17, such as -1 when
            ' nothing is selected, matches no case and sets none of these labels.
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
250:            Label127.Text = Mid((Frmpvn09.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
251:            Label128.Text = Mid((Frmpvn09.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
            ' Indexes 12 to 17 print no number; each instead puts a check mark in its own label,
            ' leaving Label127 and Label128 untouched.
            Case 12
252:            Label119.Text = "√"
253:
            ' Index 13 ticks Label131.
            Case 13
254:            Label131.Text = "√"
255:
            ' Index 14 ticks Label133.
            Case 14
256:            Label133.Text = "√"
257:
            ' Index 15 ticks Label135.
            Case 15
258:            Label135.Text = "√"
259:
            ' Index 16 ticks Label137.
            Case 16
260:            Label137.Text = "√"
261:
            ' Index 17 ticks Label139.
            Case 17
262:            Label139.Text = "√"
263:
        End Select

290:    Dim txt As String = GetAtslega("PVN")

300:    Label152.Text = Mid(txt, 3, 1)
310:    Label151.Text = Mid(txt, 4, 1)
320:    Label150.Text = Mid(txt, 5, 1)
330:    Label149.Text = Mid(txt, 6, 1)
340:    Label148.Text = Mid(txt, 7, 1)
350:    Label147.Text = Mid(txt, 8, 1)
360:    Label146.Text = Mid(txt, 9, 1)
370:    Label145.Text = Mid(txt, 10, 1)
380:    Label144.Text = Mid(txt, 11, 1)
390:    Label143.Text = Mid(txt, 12, 1)
400:    Label142.Text = Mid(txt, 13, 1)

410:    Label280.Text = Mid(txt, 3, 1)
420:    Label278.Text = Mid(txt, 4, 1)
430:    Label277.Text = Mid(txt, 5, 1)
440:    Label276.Text = Mid(txt, 6, 1)
450:    Label275.Text = Mid(txt, 7, 1)
460:    Label274.Text = Mid(txt, 8, 1)
470:    Label273.Text = Mid(txt, 9, 1)
480:    Label272.Text = Mid(txt, 10, 1)
490:    Label271.Text = Mid(txt, 11, 1)
500:    Label270.Text = Mid(txt, 12, 1)
510:    Label269.Text = Mid(txt, 13, 1)

520:    'Uznemums
530:    Label158.Text = GetAtslega("Company")
540:
550:    Label161.Text = Frmpvn09.IGridPVN.Cells("40", 2).Text
560:    Label164.Text = Frmpvn09.IGridPVN.Cells("41", 2).Text
570:    Label6.Text = Frmpvn09.IGridPVN.Cells("4101", 2).Text
580:    Label169.Text = Frmpvn09.IGridPVN.Cells("42", 2).Text
581:    Label13.Text = Frmpvn09.IGridPVN.Cells("4201", 2).Text
590:    Label170.Text = Frmpvn09.IGridPVN.Cells("43", 2).Text
600:    Label173.Text = Frmpvn09.IGridPVN.Cells("44", 2).Text
610:    Label176.Text = Frmpvn09.IGridPVN.Cells("45", 2).Text
611:    Label16.Text = Frmpvn09.IGridPVN.Cells("4501", 2).Text
620:    Label179.Text = Frmpvn09.IGridPVN.Cells("46", 2).Text
630:    Label182.Text = Frmpvn09.IGridPVN.Cells("47", 2).Text
640:    Label185.Text = Frmpvn09.IGridPVN.Cells("48", 2).Text
650:    Label188.Text = Frmpvn09.IGridPVN.Cells("4801", 2).Text
660:    Label191.Text = Frmpvn09.IGridPVN.Cells("4802", 2).Text
670:    Label194.Text = Frmpvn09.IGridPVN.Cells("49", 2).Text
680:    Label197.Text = Frmpvn09.IGridPVN.Cells("50", 2).Text
690:    Label200.Text = Frmpvn09.IGridPVN.Cells("51", 2).Text
691:    Label20.Text = Frmpvn09.IGridPVN.Cells("5101", 2).Text
700:
710:    Label206.Text = Frmpvn09.IGridPVN.Cells("52", 6).Text
720:    Label209.Text = Frmpvn09.IGridPVN.Cells("53", 6).Text
721:    Label23.Text = Frmpvn09.IGridPVN.Cells("5301", 6).Text
730:    Label212.Text = Frmpvn09.IGridPVN.Cells("54", 6).Text
740:    Label215.Text = Frmpvn09.IGridPVN.Cells("55", 6).Text
750:    Label218.Text = Frmpvn09.IGridPVN.Cells("56", 6).Text
751:    Label27.Text = Frmpvn09.IGridPVN.Cells("5601", 6).Text
760:    Label221.Text = Frmpvn09.IGridPVN.Cells("60", 4).Text
770:    Label224.Text = Frmpvn09.IGridPVN.Cells("61", 4).Text
780:    Label227.Text = Frmpvn09.IGridPVN.Cells("62", 4).Text
790:    Label230.Text = Frmpvn09.IGridPVN.Cells("63", 4).Text
800:    Label233.Text = Frmpvn09.IGridPVN.Cells("64", 4).Text
810:    Label3.Text = Frmpvn09.IGridPVN.Cells("65", 4).Text
820:    Label284.Text = Frmpvn09.IGridPVN.Cells("66", 4).Text
830:    Label290.Text = Frmpvn09.IGridPVN.Cells("67-57", 4).Text
840:    Label291.Text = Frmpvn09.IGridPVN.Cells("67-57", 6).Text
870:    Label308.Text = Frmpvn09.IGridPVN.Cells("P-S", 4).Text
880:    Label309.Text = Frmpvn09.IGridPVN.Cells("P-S", 6).Text
890:    Label310.Text = Frmpvn09.IGridPVN.Cells("70", 4).Text
900:    Label311.Text = Frmpvn09.IGridPVN.Cells("80", 6).Text

        'Kaste
930:    If Frmpvn09.CheckBox2.Checked = True Then Label343.Text = "X" Else Label343.Text = ""
        'Pieteikuma numurs
940:    Label346.Text = Frmpvn09.TextBox1.Text


1000:   Label348.Text = Mid(Frmpvn09.TextBox2.Text, 1, 1)
1010:   Label349.Text = Mid(Frmpvn09.TextBox2.Text, 2, 1)
1020:   Label350.Text = Mid(Frmpvn09.TextBox2.Text, 3, 1)
1030:   Label351.Text = Mid(Frmpvn09.TextBox2.Text, 4, 1)
1040:   Label352.Text = Mid(Frmpvn09.TextBox2.Text, 5, 1)
1050:   Label353.Text = Mid(Frmpvn09.TextBox2.Text, 6, 1)
1060:   Label354.Text = Mid(Frmpvn09.TextBox2.Text, 7, 1)
1070:   Label355.Text = Mid(Frmpvn09.TextBox2.Text, 8, 1)
1080:   Label356.Text = Mid(Frmpvn09.TextBox2.Text, 9, 1)
1090:   Label357.Text = Mid(Frmpvn09.TextBox2.Text, 10, 1)
1100:   Label358.Text = Mid(Frmpvn09.TextBox2.Text, 11, 1)
1110:   Label359.Text = Mid(Frmpvn09.TextBox2.Text, 12, 1)
1120:   Label360.Text = Mid(Frmpvn09.TextBox2.Text, 13, 1)
1130:   Label361.Text = Mid(Frmpvn09.TextBox2.Text, 14, 1)
1140:   Label362.Text = Mid(Frmpvn09.TextBox2.Text, 15, 1)
1150:   Label363.Text = Mid(Frmpvn09.TextBox2.Text, 16, 1)
1160:   Label364.Text = Mid(Frmpvn09.TextBox2.Text, 17, 1)

1180:   Label365.Text = Mid(Frmpvn09.TextBox2.Text, 18, 1)
1190:   Label366.Text = Mid(Frmpvn09.TextBox2.Text, 19, 1)
1200:   Label367.Text = Mid(Frmpvn09.TextBox2.Text, 20, 1)
1210:   Label368.Text = Mid(Frmpvn09.TextBox2.Text, 21, 1)

1220:   'Amata nosaukums
1230:   Label369.Text = GetAtslega("DirektorsAmats")
        'v?rds.uzv?rds
1240:   Label371.Text = ""
1250:   Label373.Text = GetAtslega("Direktors")
1260:   Label375.Text = GetAtslega("Phone")

1270:   Label9.Text = Frmpvn09.TextBox3.Text


1400:   Label388.Text = WelvadexVersija()
9000:   Exit Sub
' Any error jumps here, so every assignment after the failing one is skipped. Kluda receives the
' numbered line from Erl() and the error details. Clearing the error and leaving normally means
' the report still renders, with those labels left at their designer defaults.
ErrorExit:
9030:   Kluda("LabelReport2", "DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Runs the shared arSetPortrets setup on this report instance before output starts.
    ''' </summary>
    Private Sub arpvn09_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
10:     On Error GoTo ErrorExit
100:    arSetPortrets(Me)
9000:   Exit Sub
' Same logging pattern as DataInitialize: the error is recorded with its line number and then
' swallowed.
ErrorExit:
9030:   Kluda("LabelReport2", "ReportStart", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub


End Class
