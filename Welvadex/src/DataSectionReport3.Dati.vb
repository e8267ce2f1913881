' Fills a section report's labels from the current state of VatInputForm and from values fetched
' by key through GetAtslega, then hands the report to arSetPortrets when it starts. DataInitialize
' copies combo box selections, grid cells, text boxes and a checkbox into labels, and splits
' several values into one character per label. Grid cells are read by row key and column: keys 40
' through 5101 read column 2, 52 through 5601 read column 6, 60 through 66 and 70 read column 4,
' and 80 reads column 6. Keys 67-57 and P-S each fill two labels, from columns 4 and 6. Both
' handlers log failures through Kluda under the name arpvn08pvn.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class DataSectionReport3
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' DataInitialize fills these eight labels. Label6, Label13, Label16 and Label20 take grid rows
    ''' 4101, 4201, 4501 and 5101 in column 2, Label23 and Label27 take rows 5301 and 5601 in column
    ''' 6, Label3 takes row 65 in column 4, and Label9 takes TextBox3.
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
    ''' Every value is read straight from VatInputForm's controls at the moment this runs, so the
    ''' form must already be filled in. The numbered labels on each statement let Erl report which
    ''' step failed.
    ''' </summary>
    Private Sub arpvn08pvn_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo Err_
20:
        ' DtS holds the GetAtslega("PVN") result that is split into characters below, and cn is
        ' set only in the error handler. After this, the first four characters of ComboBox1's
        ' trimmed text go one per label.
        Dim DtS, cn As String
200:    Me.Label122.Text = Mid(VatInputForm.ComboBox1.Text.Trim, 1, 1)
210:    Me.Label123.Text = Mid(VatInputForm.ComboBox1.Text.Trim, 2, 1)
220:    Me.Label124.Text = Mid(VatInputForm.ComboBox1.Text.Trim, 3, 1)
230:    Me.Label125.Text = Mid(VatInputForm.ComboBox1.Text.Trim, 4, 1)
240:    Select Case VatInputForm.ComboBox2.SelectedIndex
            ' Indexes 0 to 11 become a two-digit number, 01 to 12, split over two labels. For
            ' index 2, (2 + 1).ToString("00") gives "03", so Label127 gets "0" and Label128 gets
            ' "3".
            Case 0 To 11
250:            Me.Label127.Text = Mid((VatInputForm.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
251:            Me.Label128.Text = Mid((VatInputForm.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
            ' Indexes 12 to 17 each put a check mark in one separate label instead of a number.
            ' Any other index, such as -1 with nothing selected, leaves all of these labels
            ' unchanged.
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
290:
        ' Characters 3 to 13 of the PVN value go one per label into two separate label rows, so
        ' the same eleven characters appear twice, and characters 1 and 2 are not shown. Mid
        ' returns an empty string past the end, so a shorter value leaves the trailing labels
        ' blank.
        Dim veids As String = "PVN"
        DtS = GetAtslega(veids)
300:    Me.Label152.Text = Mid(DtS, 3, 1)
310:    Me.Label151.Text = Mid(DtS, 4, 1)
320:    Me.Label150.Text = Mid(DtS, 5, 1)
330:    Me.Label149.Text = Mid(DtS, 6, 1)
340:    Me.Label148.Text = Mid(DtS, 7, 1)
350:    Me.Label147.Text = Mid(DtS, 8, 1)
360:    Me.Label146.Text = Mid(DtS, 9, 1)
370:    Me.Label145.Text = Mid(DtS, 10, 1)
380:    Me.Label144.Text = Mid(DtS, 11, 1)
390:    Me.Label143.Text = Mid(DtS, 12, 1)
400:    Me.Label142.Text = Mid(DtS, 13, 1)
410:    Me.Label280.Text = Mid(DtS, 3, 1)
420:    Me.Label278.Text = Mid(DtS, 4, 1)
430:    Me.Label277.Text = Mid(DtS, 5, 1)
440:    Me.Label276.Text = Mid(DtS, 6, 1)
450:    Me.Label275.Text = Mid(DtS, 7, 1)
460:    Me.Label274.Text = Mid(DtS, 8, 1)
470:    Me.Label273.Text = Mid(DtS, 9, 1)
480:    Me.Label272.Text = Mid(DtS, 10, 1)
490:    Me.Label271.Text = Mid(DtS, 11, 1)
500:    Me.Label270.Text = Mid(DtS, 12, 1)
510:    Me.Label269.Text = Mid(DtS, 13, 1)
520:
530:    Me.Label158.Text = GetAtslega("Company")
540:
550:    Me.Label161.Text = VatInputForm.IGridPVN.Cells("40", 2).Text
560:    Me.Label164.Text = VatInputForm.IGridPVN.Cells("41", 2).Text
570:    Me.Label6.Text = VatInputForm.IGridPVN.Cells("4101", 2).Text
580:    Me.Label169.Text = VatInputForm.IGridPVN.Cells("42", 2).Text
581:    Me.Label13.Text = VatInputForm.IGridPVN.Cells("4201", 2).Text
590:    Me.Label170.Text = VatInputForm.IGridPVN.Cells("43", 2).Text
600:    Me.Label173.Text = VatInputForm.IGridPVN.Cells("44", 2).Text
610:    Me.Label176.Text = VatInputForm.IGridPVN.Cells("45", 2).Text
611:    Me.Label16.Text = VatInputForm.IGridPVN.Cells("4501", 2).Text
620:    Me.Label179.Text = VatInputForm.IGridPVN.Cells("46", 2).Text
630:    Me.Label182.Text = VatInputForm.IGridPVN.Cells("47", 2).Text
640:    Me.Label185.Text = VatInputForm.IGridPVN.Cells("48", 2).Text
650:    Me.Label188.Text = VatInputForm.IGridPVN.Cells("4801", 2).Text
660:    Me.Label191.Text = VatInputForm.IGridPVN.Cells("4802", 2).Text
670:    Me.Label194.Text = VatInputForm.IGridPVN.Cells("49", 2).Text
680:    Me.Label197.Text = VatInputForm.IGridPVN.Cells("50", 2).Text
690:    Me.Label200.Text = VatInputForm.IGridPVN.Cells("51", 2).Text
691:    Me.Label20.Text = VatInputForm.IGridPVN.Cells("5101", 2).Text
700:
710:    Me.Label206.Text = VatInputForm.IGridPVN.Cells("52", 6).Text
720:    Me.Label209.Text = VatInputForm.IGridPVN.Cells("53", 6).Text
721:    Me.Label23.Text = VatInputForm.IGridPVN.Cells("5301", 6).Text
730:    Me.Label212.Text = VatInputForm.IGridPVN.Cells("54", 6).Text
740:    Me.Label215.Text = VatInputForm.IGridPVN.Cells("55", 6).Text
750:    Me.Label218.Text = VatInputForm.IGridPVN.Cells("56", 6).Text
751:    Me.Label27.Text = VatInputForm.IGridPVN.Cells("5601", 6).Text
760:    Me.Label221.Text = VatInputForm.IGridPVN.Cells("60", 4).Text
770:    Me.Label224.Text = VatInputForm.IGridPVN.Cells("61", 4).Text
780:    Me.Label227.Text = VatInputForm.IGridPVN.Cells("62", 4).Text
790:    Me.Label230.Text = VatInputForm.IGridPVN.Cells("63", 4).Text
800:    Me.Label233.Text = VatInputForm.IGridPVN.Cells("64", 4).Text
810:    Me.Label3.Text = VatInputForm.IGridPVN.Cells("65", 4).Text
820:    Me.Label284.Text = VatInputForm.IGridPVN.Cells("66", 4).Text
830:    Me.Label290.Text = VatInputForm.IGridPVN.Cells("67-57", 4).Text
840:    Me.Label291.Text = VatInputForm.IGridPVN.Cells("67-57", 6).Text
870:    Me.Label308.Text = VatInputForm.IGridPVN.Cells("P-S", 4).Text
880:    Me.Label309.Text = VatInputForm.IGridPVN.Cells("P-S", 6).Text
890:    Me.Label310.Text = VatInputForm.IGridPVN.Cells("70", 4).Text
900:    Me.Label311.Text = VatInputForm.IGridPVN.Cells("80", 6).Text
930:    If VatInputForm.CheckBox2.Checked = True Then
            ' The checkbox maps to an X mark, and the Else branch sets an empty string explicitly,
            ' so Label343 never keeps its design-time text.
            Me.Label343.Text = "X"
        Else
            ' After this, TextBox1 is copied whole, while TextBox2 is split one character per
            ' label over 21 labels, and labels beyond its length get empty strings. The remaining
            ' details come from GetAtslega keys.
            Me.Label343.Text = ""
        End If
940:    Me.Label346.Text = VatInputForm.TextBox1.Text
1000:   Me.Label348.Text = Mid(VatInputForm.TextBox2.Text, 1, 1)
1010:   Me.Label349.Text = Mid(VatInputForm.TextBox2.Text, 2, 1)
1020:   Me.Label350.Text = Mid(VatInputForm.TextBox2.Text, 3, 1)
1030:   Me.Label351.Text = Mid(VatInputForm.TextBox2.Text, 4, 1)
1040:   Me.Label352.Text = Mid(VatInputForm.TextBox2.Text, 5, 1)
1050:   Me.Label353.Text = Mid(VatInputForm.TextBox2.Text, 6, 1)
1060:   Me.Label354.Text = Mid(VatInputForm.TextBox2.Text, 7, 1)
1070:   Me.Label355.Text = Mid(VatInputForm.TextBox2.Text, 8, 1)
1080:   Me.Label356.Text = Mid(VatInputForm.TextBox2.Text, 9, 1)
1090:   Me.Label357.Text = Mid(VatInputForm.TextBox2.Text, 10, 1)
1100:   Me.Label358.Text = Mid(VatInputForm.TextBox2.Text, 11, 1)
1110:   Me.Label359.Text = Mid(VatInputForm.TextBox2.Text, 12, 1)
1120:   Me.Label360.Text = Mid(VatInputForm.TextBox2.Text, 13, 1)
1130:   Me.Label361.Text = Mid(VatInputForm.TextBox2.Text, 14, 1)
1140:   Me.Label362.Text = Mid(VatInputForm.TextBox2.Text, 15, 1)
1150:   Me.Label363.Text = Mid(VatInputForm.TextBox2.Text, 16, 1)
1160:   Me.Label364.Text = Mid(VatInputForm.TextBox2.Text, 17, 1)
1180:   Me.Label365.Text = Mid(VatInputForm.TextBox2.Text, 18, 1)
1190:   Me.Label366.Text = Mid(VatInputForm.TextBox2.Text, 19, 1)
1200:   Me.Label367.Text = Mid(VatInputForm.TextBox2.Text, 20, 1)
1210:   Me.Label368.Text = Mid(VatInputForm.TextBox2.Text, 21, 1)
1220:
1230:   Me.Label369.Text = GetAtslega("DirektorsAmats")
1240:   Me.Label371.Text = ""
1250:   Me.Label373.Text = GetAtslega("Direktors")
1260:   Me.Label375.Text = GetAtslega("Phone")
1270:   Me.Label9.Text = VatInputForm.TextBox3.Text
1400:   Me.Label388.Text = WelvadexVersija()
9000:   Exit Sub
' Erl gives the last numbered label reached before the failure, and Kluda logs it with the handler
' name and the error details. The assignments after the failing one are skipped, so their labels
' keep whatever text they had.
Err_:
9030:   cn = "arpvn08pvn" : Kluda(cn, "DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' When the report starts, it is passed whole to arSetPortrets, and failures are logged the
    ''' same way as in DataInitialize.
    ''' </summary>
    Private Sub arpvn08_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
10:     On Error GoTo Err_
100:    arSetPortrets(Me)
9000:   Exit Sub
' Logs under the literal name arpvn08pvn rather than through a variable, then clears the error so
' the report carries on.
Err_:
9030:   Kluda("arpvn08pvn", "ReportStart", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

End Class
