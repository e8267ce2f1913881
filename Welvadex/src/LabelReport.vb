' Fills a fixed-layout printed form from the open frmpvn05 window, from GetAtslega lookups and
' from WelvadexVersija, all inside one data-initialize handler. Many values are split into single
' characters, one per label, so each character lands in its own printed box on the form. The
' report reads frmpvn05's controls directly rather than a data source, so that form must already
' be loaded and filled before the report runs. Any error stops the filling and is passed to Kluda,
' so every label after the failing statement keeps whatever text it already had.
Partial Public Class LabelReport
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Sets portrait orientation first, then fills the labels in one fixed order. On Error GoTo
    ''' jumps straight to Err_, so a failure partway through skips all remaining assignments.
    ''' </summary>
    Private Sub arpvn031_1dala_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo Err_
110:    PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait

200:    Label122.Text = Mid(frmpvn05.ComboBox1.Text.Trim, 1, 1)
210:    Label123.Text = Mid(frmpvn05.ComboBox1.Text.Trim, 2, 1)
220:    Label124.Text = Mid(frmpvn05.ComboBox1.Text.Trim, 3, 1)
230:    Label125.Text = Mid(frmpvn05.ComboBox1.Text.Trim, 4, 1)

240:    Select Case frmpvn05.ComboBox2.SelectedIndex
            ' Indexes 0 to 11 become a two-digit number from 01 to 12, split across two labels:
            ' index 4 gives 5, formatted "05", so Label127 gets "0" and Label128 gets "5".
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
250:            Label127.Text = Mid((frmpvn05.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
251:            Label128.Text = Mid((frmpvn05.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
            ' Indexes 12 to 17 each put a tick in one of six separate labels instead of writing
            ' digits. Any other index, including -1 when nothing is selected, matches no case and
            ' sets nothing.
            Case 12
252:            Label119.Text = "√"
            Case 13
254:            Label131.Text = "√"
            Case 14
256:            Label133.Text = "√"
            Case 15
258:            Label135.Text = "√"
            Case 16
260:            Label137.Text = "√"
            Case 17
262:            Label139.Text = "√"
        End Select

        Dim sign, cn As String

290:    cn = "PVN"
        ' Characters 3 to 13 of this value are written, one each, into two identical label sets,
        ' and the first two characters are never printed. If the value is shorter than 13
        ' characters, Mid returns empty text for the missing positions.
        sign = GetAtslega(cn)

300:    Label152.Text = Mid(sign, 3, 1)
310:    Label151.Text = Mid(sign, 4, 1)
320:    Label150.Text = Mid(sign, 5, 1)
330:    Label149.Text = Mid(sign, 6, 1)
340:    Label148.Text = Mid(sign, 7, 1)
350:    Label147.Text = Mid(sign, 8, 1)
360:    Label146.Text = Mid(sign, 9, 1)
370:    Label145.Text = Mid(sign, 10, 1)
380:    Label144.Text = Mid(sign, 11, 1)
390:    Label143.Text = Mid(sign, 12, 1)
400:    Label142.Text = Mid(sign, 13, 1)

410:    Label280.Text = Mid(sign, 3, 1)
420:    Label278.Text = Mid(sign, 4, 1)
430:    Label277.Text = Mid(sign, 5, 1)
440:    Label276.Text = Mid(sign, 6, 1)
450:    Label275.Text = Mid(sign, 7, 1)
460:    Label274.Text = Mid(sign, 8, 1)
470:    Label273.Text = Mid(sign, 9, 1)
480:    Label272.Text = Mid(sign, 10, 1)
490:    Label271.Text = Mid(sign, 11, 1)
500:    Label270.Text = Mid(sign, 12, 1)
510:    Label269.Text = Mid(sign, 13, 1)

        ' Uses the same lookup with a different key and prints the whole result in one label
        ' instead of splitting it.
        Label158.Text = GetAtslega("Company")

        ' IGrid1 rows map to labels by fixed position: rows 0 to 13 read column 2, rows 14 to 19
        ' column 6, and rows 20 to 26 column 4. Rows 27 to 31 read column 4, column 6 or both.
        ' Inserting or reordering grid rows shifts every later value on the printed form.
        Label161.Text = frmpvn05.IGrid1.Cells(0, 2).Text
        Label164.Text = frmpvn05.IGrid1.Cells(1, 2).Text
        Label169.Text = frmpvn05.IGrid1.Cells(2, 2).Text
        Label170.Text = frmpvn05.IGrid1.Cells(3, 2).Text
        Label173.Text = frmpvn05.IGrid1.Cells(4, 2).Text
        Label176.Text = frmpvn05.IGrid1.Cells(5, 2).Text
        Label179.Text = frmpvn05.IGrid1.Cells(6, 2).Text
        Label182.Text = frmpvn05.IGrid1.Cells(7, 2).Text
        Label185.Text = frmpvn05.IGrid1.Cells(8, 2).Text
        Label188.Text = frmpvn05.IGrid1.Cells(9, 2).Text
        Label191.Text = frmpvn05.IGrid1.Cells(10, 2).Text
        Label194.Text = frmpvn05.IGrid1.Cells(11, 2).Text
        Label197.Text = frmpvn05.IGrid1.Cells(12, 2).Text
        Label200.Text = frmpvn05.IGrid1.Cells(13, 2).Text

        Label203.Text = frmpvn05.IGrid1.Cells(14, 6).Text
        Label206.Text = frmpvn05.IGrid1.Cells(15, 6).Text
        Label209.Text = frmpvn05.IGrid1.Cells(16, 6).Text
        Label212.Text = frmpvn05.IGrid1.Cells(17, 6).Text
        Label215.Text = frmpvn05.IGrid1.Cells(18, 6).Text
        Label218.Text = frmpvn05.IGrid1.Cells(19, 6).Text

        Label221.Text = frmpvn05.IGrid1.Cells(20, 4).Text
        Label224.Text = frmpvn05.IGrid1.Cells(21, 4).Text
        Label227.Text = frmpvn05.IGrid1.Cells(22, 4).Text
        Label230.Text = frmpvn05.IGrid1.Cells(23, 4).Text
        Label233.Text = frmpvn05.IGrid1.Cells(24, 4).Text
        Label3.Text = frmpvn05.IGrid1.Cells(25, 4).Text
        Label284.Text = frmpvn05.IGrid1.Cells(26, 4).Text
        Label290.Text = frmpvn05.IGrid1.Cells(27, 4).Text
        Label291.Text = frmpvn05.IGrid1.Cells(27, 6).Text
        Label306.Text = frmpvn05.IGrid1.Cells(28, 4).Text
        Label307.Text = frmpvn05.IGrid1.Cells(28, 6).Text
        Label308.Text = frmpvn05.IGrid1.Cells(29, 4).Text
        Label309.Text = frmpvn05.IGrid1.Cells(29, 6).Text
        Label310.Text = frmpvn05.IGrid1.Cells(30, 4).Text
        Label311.Text = frmpvn05.IGrid1.Cells(31, 6).Text
        ' The unchecked branch writes an empty string so the box prints blank, whatever text the
        ' label held before.
        If frmpvn05.CheckBox1.Checked = True Then
            Label337.Text = "X"
        Else
            Label337.Text = ""
        End If
        ' IGrid2 is read as six rows by three columns, and each column fills its own run of
        ' labels: column 0 goes to Label319 to Label334, column 1 to Label320 to Label335, and
        ' column 2 to Label321 to Label336, stepping by three.
        Label319.Text = frmpvn05.IGrid2.Cells(0, 0).Text
        Label322.Text = frmpvn05.IGrid2.Cells(1, 0).Text
        Label325.Text = frmpvn05.IGrid2.Cells(2, 0).Text
        Label328.Text = frmpvn05.IGrid2.Cells(3, 0).Text
        Label331.Text = frmpvn05.IGrid2.Cells(4, 0).Text
        Label334.Text = frmpvn05.IGrid2.Cells(5, 0).Text

        Label320.Text = frmpvn05.IGrid2.Cells(0, 1).Text
        Label323.Text = frmpvn05.IGrid2.Cells(1, 1).Text
        Label326.Text = frmpvn05.IGrid2.Cells(2, 1).Text
        Label329.Text = frmpvn05.IGrid2.Cells(3, 1).Text
        Label332.Text = frmpvn05.IGrid2.Cells(4, 1).Text
        Label335.Text = frmpvn05.IGrid2.Cells(5, 1).Text

        Label321.Text = frmpvn05.IGrid2.Cells(0, 2).Text
        Label324.Text = frmpvn05.IGrid2.Cells(1, 2).Text
        Label327.Text = frmpvn05.IGrid2.Cells(2, 2).Text
        Label330.Text = frmpvn05.IGrid2.Cells(3, 2).Text
        Label333.Text = frmpvn05.IGrid2.Cells(4, 2).Text
        Label336.Text = frmpvn05.IGrid2.Cells(5, 2).Text
        If frmpvn05.CheckBox2.Checked = True Then
            Label343.Text = "X"
        Else
            Label343.Text = ""
        End If

        Label346.Text = frmpvn05.TextBox1.Text

        ' TextBox2 is spread over 21 one-character labels, and unlike ComboBox1 it is not trimmed,
        ' so leading spaces take boxes. Shorter text leaves the trailing boxes empty, and
        ' characters past the 21st are not printed.
        Label348.Text = Mid(frmpvn05.TextBox2.Text, 1, 1)
        Label349.Text = Mid(frmpvn05.TextBox2.Text, 2, 1)
        Label350.Text = Mid(frmpvn05.TextBox2.Text, 3, 1)
        Label351.Text = Mid(frmpvn05.TextBox2.Text, 4, 1)
        Label352.Text = Mid(frmpvn05.TextBox2.Text, 5, 1)
        Label353.Text = Mid(frmpvn05.TextBox2.Text, 6, 1)
        Label354.Text = Mid(frmpvn05.TextBox2.Text, 7, 1)
        Label355.Text = Mid(frmpvn05.TextBox2.Text, 8, 1)
        Label356.Text = Mid(frmpvn05.TextBox2.Text, 9, 1)
        Label357.Text = Mid(frmpvn05.TextBox2.Text, 10, 1)
        Label358.Text = Mid(frmpvn05.TextBox2.Text, 11, 1)
        Label359.Text = Mid(frmpvn05.TextBox2.Text, 12, 1)
        Label360.Text = Mid(frmpvn05.TextBox2.Text, 13, 1)
        Label361.Text = Mid(frmpvn05.TextBox2.Text, 14, 1)
        Label362.Text = Mid(frmpvn05.TextBox2.Text, 15, 1)
        Label363.Text = Mid(frmpvn05.TextBox2.Text, 16, 1)
        Label364.Text = Mid(frmpvn05.TextBox2.Text, 17, 1)
        Label365.Text = Mid(frmpvn05.TextBox2.Text, 18, 1)
        Label366.Text = Mid(frmpvn05.TextBox2.Text, 19, 1)
        Label367.Text = Mid(frmpvn05.TextBox2.Text, 20, 1)
        Label368.Text = Mid(frmpvn05.TextBox2.Text, 21, 1)
        ' These text boxes are copied whole, with no splitting or trimming.
        Label369.Text = frmpvn05.TextBox3.Text
        Label371.Text = frmpvn05.TextBox4.Text
        Label373.Text = frmpvn05.TextBox5.Text
        Label375.Text = frmpvn05.TextBox6.Text

        ' The "dd.MM.yyyy" pattern puts the day at positions 1 and 2, the month at 4 and 5, and
        ' the year at 7 to 10, with literal dots at 3 and 6 skipped. The labels run in descending
        ' name order while positions run in ascending order.
        Label384.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 1, 1)
        Label383.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 2, 1)

        Label382.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 4, 1)
        Label381.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 5, 1)

        Label380.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 7, 1)
        Label379.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 8, 1)
        Label378.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 9, 1)
        Label377.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 10, 1)

        ' Prints the program version returned by WelvadexVersija on the form.
        Label388.Text = WelvadexVersija()
9000:   Exit Sub
' Only statements with a numeric label update Erl, so a failure in the unlabelled statements after
' the sign block reports 510, the last label reached, rather than the failing statement. The
' handler clears the error and the method ends without rethrowing.
Err_:
9030:   Kluda(Me.Name, "ActiveReport_DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

End Class
