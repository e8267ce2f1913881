' Fills a section report's labels once, when its DataInitialize event fires. The values are copied
' from the controls of the frmpvn06 form, from GetAtslega lookups keyed "PVN" and "Company", from
' the current date and from Module1.WelvadexVersija. Codes, identifiers and the date are split
' into single characters so each character lands in its own label, while grid cells and text boxes
' are copied whole. Everything is set in one handler in a fixed sequence. Any runtime error jumps
' to a handler that logs through Module1.Kluda and leaves the labels not yet reached unchanged.
Partial Public Class LabelLayoutReport
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Of these fields, Label3, Label6 and Label9 receive values in DataInitialize: grid cell (26,
    ''' 4), the text of TextBox7 and grid cell (2, 2).
    ''' </summary>
    Dim WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Dim WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label


    ''' <summary>
    ''' Mid returns an empty string when the start position is past the end, so short inputs leave
    ''' the trailing labels blank, and characters beyond the last position read are dropped.
    ''' ComboBox1 fills four labels and TextBox2 fills 21. The "PVN" value fills two rows of eleven
    ''' labels from its characters 3 to 13. The date is formatted as dd.MM.yyyy, and positions 1, 2,
    ''' 4, 5 and 7 to 10 are read, skipping both dots; for day 05, position 1 gives "0" and position
    ''' 2 gives "5". Label343 gets "X" only when CheckBox2 is checked.
    ''' </summary>
    Private Sub arpvn06_DataInitialize(sender As Object, e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo ERR_
20:
110:    Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait

200:    Me.Label122.Text = Mid(frmpvn06.ComboBox1.Text.Trim, 1, 1) '1 Kods
210:    Me.Label123.Text = Mid(frmpvn06.ComboBox1.Text.Trim, 2, 1) '2 Kods
220:    Me.Label124.Text = Mid(frmpvn06.ComboBox1.Text.Trim, 3, 1) '3 Kods
230:    Me.Label125.Text = Mid(frmpvn06.ComboBox1.Text.Trim, 4, 1) '4 Kods

240:    Select Case frmpvn06.ComboBox2.SelectedIndex
            ' Indices 0 to 11 become a two-digit number from 01 to 12, split over two labels.
            ' Index 8 gives "09", so Label127 gets "0" and Label128 gets "9"; index 11 gives "12".
            ' An index of -1 (nothing selected) or above 17 matches no case and sets no label.
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
250:            Me.Label127.Text = Mid((frmpvn06.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
251:            Me.Label128.Text = Mid((frmpvn06.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
            ' Indices 12 to 17 each put a check mark into one separate label instead of filling
            ' the two-digit pair, so Label127 and Label128 keep whatever text they already had.
            Case 12
252:            Me.Label119.Text = "√"
253:
            Case 13
254:            Me.Label131.Text = "√"
255:
            Case 14
256:            Me.Label133.Text = "√"
257:
            Case 15
258:            Me.Label135.Text = "√"
259:
            Case 16
260:            Me.Label137.Text = "√"
261:
            Case 17
262:            Me.Label139.Text = "√"
263:
        End Select

        'MAKSĀTĀJA KODS
290:    Dim MaksKods As String = GetAtslega("PVN")
300:    Me.Label152.Text = Mid(MaksKods, 3, 1)
310:    Me.Label151.Text = Mid(MaksKods, 4, 1)
320:    Me.Label150.Text = Mid(MaksKods, 5, 1)
330:    Me.Label149.Text = Mid(MaksKods, 6, 1)
340:    Me.Label148.Text = Mid(MaksKods, 7, 1)
350:    Me.Label147.Text = Mid(MaksKods, 8, 1)
360:    Me.Label146.Text = Mid(MaksKods, 9, 1)
370:    Me.Label145.Text = Mid(MaksKods, 10, 1)
380:    Me.Label144.Text = Mid(MaksKods, 11, 1)
390:    Me.Label143.Text = Mid(MaksKods, 12, 1)
400:    Me.Label142.Text = Mid(MaksKods, 13, 1)
410:    Me.Label280.Text = Mid(MaksKods, 3, 1)
420:    Me.Label278.Text = Mid(MaksKods, 4, 1)
430:    Me.Label277.Text = Mid(MaksKods, 5, 1)
440:    Me.Label276.Text = Mid(MaksKods, 6, 1)
450:    Me.Label275.Text = Mid(MaksKods, 7, 1)
460:    Me.Label274.Text = Mid(MaksKods, 8, 1)
470:    Me.Label273.Text = Mid(MaksKods, 9, 1)
480:    Me.Label272.Text = Mid(MaksKods, 10, 1)
490:    Me.Label271.Text = Mid(MaksKods, 11, 1)
500:    Me.Label270.Text = Mid(MaksKods, 12, 1)
510:    Me.Label269.Text = Mid(MaksKods, 13, 1)

520:
530:    Me.Label158.Text = GetAtslega("Company")

540:
550:    Me.Label161.Text = frmpvn06.IGrid1.Cells(0, 2).Text
560:    Me.Label164.Text = frmpvn06.IGrid1.Cells(1, 2).Text
561:    Me.Label9.Text = frmpvn06.IGrid1.Cells(2, 2).Text
570:    Me.Label169.Text = frmpvn06.IGrid1.Cells(3, 2).Text
580:    Me.Label170.Text = frmpvn06.IGrid1.Cells(4, 2).Text
590:    Me.Label173.Text = frmpvn06.IGrid1.Cells(5, 2).Text
600:    Me.Label176.Text = frmpvn06.IGrid1.Cells(6, 2).Text
610:    Me.Label179.Text = frmpvn06.IGrid1.Cells(7, 2).Text
620:    Me.Label182.Text = frmpvn06.IGrid1.Cells(8, 2).Text
630:    Me.Label185.Text = frmpvn06.IGrid1.Cells(9, 2).Text
640:    Me.Label188.Text = frmpvn06.IGrid1.Cells(10, 2).Text
650:    Me.Label191.Text = frmpvn06.IGrid1.Cells(11, 2).Text
660:    Me.Label194.Text = frmpvn06.IGrid1.Cells(12, 2).Text
670:    Me.Label197.Text = frmpvn06.IGrid1.Cells(13, 2).Text
680:    Me.Label200.Text = frmpvn06.IGrid1.Cells(14, 2).Text

690:    Me.Label203.Text = frmpvn06.IGrid1.Cells(15, 6).Text
700:    Me.Label206.Text = frmpvn06.IGrid1.Cells(16, 6).Text
710:    Me.Label209.Text = frmpvn06.IGrid1.Cells(17, 6).Text
720:    Me.Label212.Text = frmpvn06.IGrid1.Cells(18, 6).Text
730:    Me.Label215.Text = frmpvn06.IGrid1.Cells(19, 6).Text
740:    Me.Label218.Text = frmpvn06.IGrid1.Cells(20, 6).Text
750:    Me.Label221.Text = frmpvn06.IGrid1.Cells(21, 4).Text
760:    Me.Label224.Text = frmpvn06.IGrid1.Cells(22, 4).Text
770:    Me.Label227.Text = frmpvn06.IGrid1.Cells(23, 4).Text
780:    Me.Label230.Text = frmpvn06.IGrid1.Cells(24, 4).Text
790:    Me.Label233.Text = frmpvn06.IGrid1.Cells(25, 4).Text
800:    Me.Label3.Text = frmpvn06.IGrid1.Cells(26, 4).Text
810:    Me.Label284.Text = frmpvn06.IGrid1.Cells(27, 4).Text

820:    Me.Label290.Text = frmpvn06.IGrid1.Cells(28, 4).Text
830:    Me.Label291.Text = frmpvn06.IGrid1.Cells(28, 6).Text
840:    Me.Label308.Text = frmpvn06.IGrid1.Cells(29, 4).Text
850:    Me.Label309.Text = frmpvn06.IGrid1.Cells(29, 6).Text
860:    Me.Label310.Text = frmpvn06.IGrid1.Cells(30, 4).Text
870:    Me.Label311.Text = frmpvn06.IGrid1.Cells(31, 6).Text

880:
881:    Me.Label6.Text = frmpvn06.TextBox7.Text

890:
900:    If frmpvn06.CheckBox2.Checked Then Me.Label343.Text = "X" Else Me.Label343.Text = ""
910:    Me.Label346.Text = frmpvn06.TextBox1.Text

920:
930:    Me.Label348.Text = Mid(frmpvn06.TextBox2.Text, 1, 1)
940:    Me.Label349.Text = Mid(frmpvn06.TextBox2.Text, 2, 1)
950:    Me.Label350.Text = Mid(frmpvn06.TextBox2.Text, 3, 1)
960:    Me.Label351.Text = Mid(frmpvn06.TextBox2.Text, 4, 1)
970:    Me.Label352.Text = Mid(frmpvn06.TextBox2.Text, 5, 1)
980:    Me.Label353.Text = Mid(frmpvn06.TextBox2.Text, 6, 1)
990:    Me.Label354.Text = Mid(frmpvn06.TextBox2.Text, 7, 1)
1000:   Me.Label355.Text = Mid(frmpvn06.TextBox2.Text, 8, 1)
1010:   Me.Label356.Text = Mid(frmpvn06.TextBox2.Text, 9, 1)
1020:   Me.Label357.Text = Mid(frmpvn06.TextBox2.Text, 10, 1)
1030:   Me.Label358.Text = Mid(frmpvn06.TextBox2.Text, 11, 1)
1040:   Me.Label359.Text = Mid(frmpvn06.TextBox2.Text, 12, 1)
1050:   Me.Label360.Text = Mid(frmpvn06.TextBox2.Text, 13, 1)
1060:   Me.Label361.Text = Mid(frmpvn06.TextBox2.Text, 14, 1)
1070:   Me.Label362.Text = Mid(frmpvn06.TextBox2.Text, 15, 1)
1080:   Me.Label363.Text = Mid(frmpvn06.TextBox2.Text, 16, 1)
1090:   Me.Label364.Text = Mid(frmpvn06.TextBox2.Text, 17, 1)
1100:   Me.Label365.Text = Mid(frmpvn06.TextBox2.Text, 18, 1)
1110:   Me.Label366.Text = Mid(frmpvn06.TextBox2.Text, 19, 1)
1120:   Me.Label367.Text = Mid(frmpvn06.TextBox2.Text, 20, 1)
1130:   Me.Label368.Text = Mid(frmpvn06.TextBox2.Text, 21, 1)

1140:
1150:   Me.Label369.Text = frmpvn06.TextBox3.Text
1160:   Me.Label371.Text = frmpvn06.TextBox4.Text
1170:   Me.Label373.Text = frmpvn06.TextBox5.Text
1180:   Me.Label375.Text = frmpvn06.TextBox6.Text

1190:   'DATUMS
1200:   Me.Label384.Text = Mid(Now.ToString("dd.MM.yyyy"), 1, 1)
1210:   Me.Label383.Text = Mid(Now.ToString("dd.MM.yyyy"), 2, 1)
1220:   Me.Label382.Text = Mid(Now.ToString("dd.MM.yyyy"), 4, 1)
1230:   Me.Label381.Text = Mid(Now.ToString("dd.MM.yyyy"), 5, 1)
1240:   Me.Label380.Text = Mid(Now.ToString("dd.MM.yyyy"), 7, 1)
1250:   Me.Label379.Text = Mid(Now.ToString("dd.MM.yyyy"), 8, 1)
1260:   Me.Label378.Text = Mid(Now.ToString("dd.MM.yyyy"), 9, 1)
1270:   Me.Label377.Text = Mid(Now.ToString("dd.MM.yyyy"), 10, 1)

1300:
1310:   Me.Label388.Text = Module1.WelvadexVersija
9000:   Exit Sub
' Reached on any runtime error in the statements above. Erl passes the numeric label of the last
' labeled statement executed, so the log shows how far the filling got. Err.Clear resets the error
' and the sub returns normally, so the report still renders with the labels set before the
' failure.
ERR_:
9030:   Module1.Kluda(Me.Name, "ActiveReport_DataInitialize", Erl, CStr(Err.Number), Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
End Class
