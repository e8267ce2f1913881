' Fills a landscape report from the open frmpvn37 form. DataInitialize creates eight data fields
' and writes header labels one character each from stored settings and the form's combo boxes.
' FetchData then copies one grid row into those fields per record. Both handlers read the form
' directly, so it must still hold its grid and selections while the report runs. Errors in either
' handler are passed to Kluda with the handler name and the failing line label, then cleared.
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class SummaryReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Label384 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label385 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label386 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label387 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label390 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Receives the signer's position and name between slashes, chosen in DataInitialize by the
    ''' atbildigapersona setting.
    ''' </summary>
    Private WithEvents Label389 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' Runs before any record is fetched. The field names "1" to "8" added here must match the keys
    ''' FetchData writes and the grid column keys it reads. Characters 3 to 13 of the PVN setting go
    ''' to Label152 down to Label142, and the first four characters of ComboBox1's text go to
    ''' Label122 to Label125. Mid returns an empty string past the end, so a shorter value leaves
    ''' the trailing labels blank.
    ''' </summary>
    Private Sub arpvn37_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
10:     On Error GoTo ErrorHandler
20:     '
        '
30:     Me.PageSettings.Orientation = PageOrientation.Landscape
100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")
140:    Me.Fields.Add("5")
150:    Me.Fields.Add("6")
160:    Me.Fields.Add("7")
170:    Me.Fields.Add("8")
        '
        Dim s As String
290:    s = GetAtslega("PVN")
300:    Label152.Text = Mid(s, 3, 1)
310:    Label151.Text = Mid(s, 4, 1)
320:    Label150.Text = Mid(s, 5, 1)
330:    Label149.Text = Mid(s, 6, 1)
340:    Label148.Text = Mid(s, 7, 1)
350:    Label147.Text = Mid(s, 8, 1)
360:    Label146.Text = Mid(s, 9, 1)
370:    Label145.Text = Mid(s, 10, 1)
380:    Label144.Text = Mid(s, 11, 1)
390:    Label143.Text = Mid(s, 12, 1)
400:    Label142.Text = Mid(s, 13, 1)

        ' Datu laukumu aizpildi. Sakuma vajadzetu aizpildit datu laukumu
        ' Reg numurs
410:    Label122.Text = Mid(frmpvn37.ComboBox1.Text, 1, 1)
420:    Label123.Text = Mid(frmpvn37.ComboBox1.Text, 2, 1)
430:    Label124.Text = Mid(frmpvn37.ComboBox1.Text, 3, 1)
440:    Label125.Text = Mid(frmpvn37.ComboBox1.Text, 4, 1)
        ' parskata menesis
450:    Select Case frmpvn37.ComboBox2.SelectedIndex
            ' Indexes 0 to 11 are months: the index plus one is padded to two digits and split, so
            ' index 4 gives "05", Label127 "0" and Label128 "5".
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
460:            Label127.Text = Mid((frmpvn37.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
470:            Label128.Text = Mid((frmpvn37.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)

            ' Indexes 12 to 17 each tick their own label instead of writing a month. Any other
            ' index, such as -1 with nothing selected, changes no label.
            Case 12
480:            Label119.Text = "√"
490:
            Case 13
500:            Label131.Text = "√"
510:
            Case 14
520:            Label133.Text = "√"
530:
            Case 15
540:            Label135.Text = "√"
550:
            Case 16
560:            Label137.Text = "√"
570:
            Case 17
580:            Label139.Text = "√"
590:
        End Select

        ' Iet vaja personai
        ' vai direktors un galvenais gramatvedis
651:    If CInt(Val(GetAtslega("atbildigapersona"))) = 0 Then
660:        Label389.Text = "/" & GetAtslega("DirektorsAmats") & " " & _
            GetAtslega("Direktors") & "/"
671:
        Else
672:        Label389.Text = "/" & GetAtslega("GramatvedisAmats") & " " & _
            GetAtslega("Gramatvedis") & "/"
674:
        End If
        '
9000:   Exit Sub
        '========================================================================
ErrorHandler:
9030:   Kluda("SummaryReport", "ActiveReport_DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' _initCounter is the next grid row to read; being Static, it starts at zero and keeps its
    ''' value between calls. Within the grid's rows, the cells under column keys "1" to "8" go to
    ''' the matching fields and the counter advances. Past the last row, EOF ends the data, and an
    ''' empty grid ends it on the first call. An error also sets EOF, so a failing row stops the
    ''' report.
    ''' </summary>
    Private Sub arpvn37_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo ErrorHandler
        '
20:     Static _initCounter As Integer
        '
30:     eArgs.EOF = False
        ' Ja vairs nav datu rindas
        'parbauda vai eksporte ir ne tuksa
50:     If _initCounter > frmpvn37.IGrid1.Rows.Count - 1 Then
            'Ja pedejais tad aiziet
60:         eArgs.EOF = True
70:         Exit Sub
        End If
        '
100:    'Aizpilda ar datiem atskir2u lauku
        '
110:    Me.Fields.Item("1").Value = frmpvn37.IGrid1.Cells(_initCounter, "1").Value
120:    Me.Fields.Item("2").Value = frmpvn37.IGrid1.Cells(_initCounter, "2").Value
130:    Me.Fields.Item("3").Value = frmpvn37.IGrid1.Cells(_initCounter, "3").Value
140:    Me.Fields.Item("4").Value = frmpvn37.IGrid1.Cells(_initCounter, "4").Value
150:    Me.Fields.Item("5").Value = frmpvn37.IGrid1.Cells(_initCounter, "5").Value
160:    Me.Fields.Item("6").Value = frmpvn37.IGrid1.Cells(_initCounter, "6").Value
170:    Me.Fields.Item("7").Value = frmpvn37.IGrid1.Cells(_initCounter, "7").Value
180:    Me.Fields.Item("8").Value = frmpvn37.IGrid1.Cells(_initCounter, "8").Value
        '
        ' Uzskaita otru rindu
190:    _initCounter += 1
9000:   Exit Sub
        '
        '========================================================================
ErrorHandler:
9030:   Kluda("SummaryReport", "ActiveReport_FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
        '
9060:   eArgs.EOF = True
    End Sub

End Class
