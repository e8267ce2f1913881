' Fills the labels of a portrait section report from the current state of the frmpvn05 form and
' from GetAtslega lookups when the report raises DataInitialize. Codes, numbers and dates are
' split one character per label with Mid, so each box on the page holds one digit or letter, while
' grid cells and text boxes go whole into single labels. Data flows one way, from form to report,
' and is read at that moment, so whatever the form holds then is what prints. Any runtime error
' stops the filling and is passed to Kluda.
Partial Public Class LabelGridReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Besides the designer-created labels, this one receives the grid cell at row 25, column 4.
    ''' </summary>
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Runs once before the report reads data. It only assigns label text, so re-running it
    ''' overwrites the same labels with the form's current values.
    ''' </summary>
    Private Sub arpvn05a_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize

10:     On Error GoTo ErrorHandler
20:
110:    Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait

200:    Me.Label122.Text = Mid(frmpvn05.ComboBox1.Text.Trim, 1, 1)
210:    Me.Label123.Text = Mid(frmpvn05.ComboBox1.Text.Trim, 2, 1)
220:    Me.Label124.Text = Mid(frmpvn05.ComboBox1.Text.Trim, 3, 1)
230:    Me.Label125.Text = Mid(frmpvn05.ComboBox1.Text.Trim, 4, 1)
240:    Select Case frmpvn05.ComboBox2.SelectedIndex
            ' For index 2 the text is "03", giving "0" and "3" in two labels. With no selection,
            ' SelectedIndex is -1, no case matches and no label is set.
            Case 0 To 11 ' mēnesis
250:            Me.Label127.Text = Mid((frmpvn05.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
251:            Me.Label128.Text = Mid((frmpvn05.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
            ' Indexes 12 to 17 each put a check mark in one label instead of writing a month
            ' number, leaving the two digit labels blank.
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

        ' Only characters 3 to 13 of a1 are used, 11 in all, and they are written to two separate
        ' label rows. If a1 is shorter, Mid returns an empty string for the missing positions, so
        ' those boxes stay blank.
        Dim a1 As String

290:    a1 = GetAtslega("PVN")
300:    Me.Label152.Text = Mid(a1, 3, 1)
310:    Me.Label151.Text = Mid(a1, 4, 1)
320:    Me.Label150.Text = Mid(a1, 5, 1)
330:    Me.Label149.Text = Mid(a1, 6, 1)
340:    Me.Label148.Text = Mid(a1, 7, 1)
350:    Me.Label147.Text = Mid(a1, 8, 1)
360:    Me.Label146.Text = Mid(a1, 9, 1)
370:    Me.Label145.Text = Mid(a1, 10, 1)
380:    Me.Label144.Text = Mid(a1, 11, 1)
390:    Me.Label143.Text = Mid(a1, 12, 1)
400:    Me.Label142.Text = Mid(a1, 13, 1)

410:    Me.Label280.Text = Mid(a1, 3, 1)
420:    Me.Label278.Text = Mid(a1, 4, 1)
430:    Me.Label277.Text = Mid(a1, 5, 1)
440:    Me.Label276.Text = Mid(a1, 6, 1)
450:    Me.Label275.Text = Mid(a1, 7, 1)
460:    Me.Label274.Text = Mid(a1, 8, 1)
470:    Me.Label273.Text = Mid(a1, 9, 1)
480:    Me.Label272.Text = Mid(a1, 10, 1)
490:    Me.Label271.Text = Mid(a1, 11, 1)
500:    Me.Label270.Text = Mid(a1, 12, 1)
510:    Me.Label269.Text = Mid(a1, 13, 1)

        ' The company value is shown whole, not split into boxes.
        Me.Label158.Text = GetAtslega("Company")
        ' Rows 0 to 13 come from grid column 2, rows 14 to 19 from column 6, and later rows from
        ' column 4 or 6 as listed.
        Me.Label161.Text = frmpvn05.IGrid1.Cells(0, 2).Text
        Me.Label164.Text = frmpvn05.IGrid1.Cells(1, 2).Text
        Me.Label169.Text = frmpvn05.IGrid1.Cells(2, 2).Text
        Me.Label170.Text = frmpvn05.IGrid1.Cells(3, 2).Text
        Me.Label173.Text = frmpvn05.IGrid1.Cells(4, 2).Text
        Me.Label176.Text = frmpvn05.IGrid1.Cells(5, 2).Text
        Me.Label179.Text = frmpvn05.IGrid1.Cells(6, 2).Text
        Me.Label182.Text = frmpvn05.IGrid1.Cells(7, 2).Text
        Me.Label185.Text = frmpvn05.IGrid1.Cells(8, 2).Text
        Me.Label188.Text = frmpvn05.IGrid1.Cells(9, 2).Text
        Me.Label191.Text = frmpvn05.IGrid1.Cells(10, 2).Text
        Me.Label194.Text = frmpvn05.IGrid1.Cells(11, 2).Text
        Me.Label197.Text = frmpvn05.IGrid1.Cells(12, 2).Text
        Me.Label200.Text = frmpvn05.IGrid1.Cells(13, 2).Text

        Me.Label203.Text = frmpvn05.IGrid1.Cells(14, 6).Text
        Me.Label206.Text = frmpvn05.IGrid1.Cells(15, 6).Text
        Me.Label209.Text = frmpvn05.IGrid1.Cells(16, 6).Text
        Me.Label212.Text = frmpvn05.IGrid1.Cells(17, 6).Text
        Me.Label215.Text = frmpvn05.IGrid1.Cells(18, 6).Text
        Me.Label218.Text = frmpvn05.IGrid1.Cells(19, 6).Text
        Me.Label221.Text = frmpvn05.IGrid1.Cells(20, 4).Text
        Me.Label224.Text = frmpvn05.IGrid1.Cells(21, 4).Text
        Me.Label227.Text = frmpvn05.IGrid1.Cells(22, 4).Text
        Me.Label230.Text = frmpvn05.IGrid1.Cells(23, 4).Text
        Me.Label233.Text = frmpvn05.IGrid1.Cells(24, 4).Text
        Me.Label3.Text = frmpvn05.IGrid1.Cells(25, 4).Text

        Me.Label284.Text = frmpvn05.IGrid1.Cells(26, 4).Text
        Me.Label290.Text = frmpvn05.IGrid1.Cells(27, 4).Text
        Me.Label291.Text = frmpvn05.IGrid1.Cells(27, 6).Text
        Me.Label306.Text = frmpvn05.IGrid1.Cells(28, 4).Text
        Me.Label307.Text = frmpvn05.IGrid1.Cells(28, 6).Text
        Me.Label308.Text = frmpvn05.IGrid1.Cells(29, 4).Text
        Me.Label309.Text = frmpvn05.IGrid1.Cells(29, 6).Text
        Me.Label310.Text = frmpvn05.IGrid1.Cells(30, 4).Text
        Me.Label311.Text = frmpvn05.IGrid1.Cells(31, 6).Text

        ' A ticked box prints "X". Otherwise the label is cleared explicitly so no designer text
        ' remains.
        If frmpvn05.CheckBox2.Checked = True Then
            Me.Label343.Text = "X"
        Else
            Me.Label343.Text = ""
        End If
        Me.Label346.Text = frmpvn05.TextBox1.Text

        ' TextBox2 is split into 21 single-character boxes. Characters past the 21st are not
        ' printed, and a shorter text leaves trailing boxes empty. Unlike ComboBox1, it is not
        ' trimmed, so a leading space shifts every character one box to the right.
        Me.Label348.Text = Mid(frmpvn05.TextBox2.Text, 1, 1)
        Me.Label349.Text = Mid(frmpvn05.TextBox2.Text, 2, 1)
        Me.Label350.Text = Mid(frmpvn05.TextBox2.Text, 3, 1)
        Me.Label351.Text = Mid(frmpvn05.TextBox2.Text, 4, 1)
        Me.Label352.Text = Mid(frmpvn05.TextBox2.Text, 5, 1)
        Me.Label353.Text = Mid(frmpvn05.TextBox2.Text, 6, 1)
        Me.Label354.Text = Mid(frmpvn05.TextBox2.Text, 7, 1)
        Me.Label355.Text = Mid(frmpvn05.TextBox2.Text, 8, 1)
        Me.Label356.Text = Mid(frmpvn05.TextBox2.Text, 9, 1)
        Me.Label357.Text = Mid(frmpvn05.TextBox2.Text, 10, 1)
        Me.Label358.Text = Mid(frmpvn05.TextBox2.Text, 11, 1)
        Me.Label359.Text = Mid(frmpvn05.TextBox2.Text, 12, 1)
        Me.Label360.Text = Mid(frmpvn05.TextBox2.Text, 13, 1)
        Me.Label361.Text = Mid(frmpvn05.TextBox2.Text, 14, 1)
        Me.Label362.Text = Mid(frmpvn05.TextBox2.Text, 15, 1)
        Me.Label363.Text = Mid(frmpvn05.TextBox2.Text, 16, 1)
        Me.Label364.Text = Mid(frmpvn05.TextBox2.Text, 17, 1)
        Me.Label365.Text = Mid(frmpvn05.TextBox2.Text, 18, 1)
        Me.Label366.Text = Mid(frmpvn05.TextBox2.Text, 19, 1)
        Me.Label367.Text = Mid(frmpvn05.TextBox2.Text, 20, 1)
        Me.Label368.Text = Mid(frmpvn05.TextBox2.Text, 21, 1)

        Me.Label369.Text = frmpvn05.TextBox3.Text
        Me.Label371.Text = frmpvn05.TextBox4.Text
        Me.Label373.Text = frmpvn05.TextBox5.Text
        Me.Label375.Text = frmpvn05.TextBox6.Text
        ' In "dd.MM.yyyy" the dots are literal, so the layout is fixed. Positions 1–2 are the day,
        ' 4–5 the month and 7–10 the year. Positions 3 and 6 are skipped, and the labels are
        ' filled in descending order.
        Me.Label384.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 1, 1)
        Me.Label383.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 2, 1)
        Me.Label382.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 4, 1)
        Me.Label381.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 5, 1)
        Me.Label380.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 7, 1)
        Me.Label379.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 8, 1)
        Me.Label378.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 9, 1)
        Me.Label377.Text = Mid(frmpvn05.DateTimePicker2.Value.ToString("dd.MM.yyyy"), 10, 1)

        ' The program version string goes into its own label.
        Me.Label388.Text = WelvadexVersija()

9000:   Exit Sub

' Erl reports the last numbered label reached before the error, and Kluda receives it with the
' error details. After Err.Clear the sub ends, so the report continues with whatever labels were
' already filled.
ErrorHandler:
9030:   Kluda(Me.Name, "ActiveReport_DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()

    End Sub

End Class
