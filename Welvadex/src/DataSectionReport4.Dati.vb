' Builds a landscape report whose detail rows come from frmpvn35.IGrid1 and whose header labels
' are filled from settings and form controls. DataInitialize runs first: it registers fields "1"
' to "8", splits the "PVN" setting and ComboBox1 text into single-character labels, and marks the
' ComboBox2 selection. FetchData is then called repeatedly and copies one grid row per call into
' those same fields. Both handlers send errors to Kluda instead of letting them escape.
Imports GrapeCity.ActiveReports

Partial Public Class DataSectionReport4
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Label385 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label386 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label387 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label390 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Gets the slash-wrapped position and name of the director when the "atbildigapersona" setting
    ''' is zero, otherwise those of the accountant.
    ''' </summary>
    Private WithEvents Label389 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label391 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label392 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' The field names added here must match the grid column keys FetchData reads. Mid returns an
    ''' empty string past the end of its input, so a short "PVN" value or ComboBox1 text leaves the
    ''' trailing labels blank.
    ''' </summary>
    Private Sub arpvn33_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
10:     On Error GoTo Err_Renamed
20:     Dim Atslega As String
30:     Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape

100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")
140:    Me.Fields.Add("5")
150:    Me.Fields.Add("6")
160:    Me.Fields.Add("7")
170:    Me.Fields.Add("8")

290:    Atslega = GetAtslega("PVN")

300:    Label152.Text = Mid(Atslega, 3, 1)
310:    Label151.Text = Mid(Atslega, 4, 1)
320:    Label150.Text = Mid(Atslega, 5, 1)
330:    Label149.Text = Mid(Atslega, 6, 1)
340:    Label148.Text = Mid(Atslega, 7, 1)
350:    Label147.Text = Mid(Atslega, 8, 1)
360:    Label146.Text = Mid(Atslega, 9, 1)
370:    Label145.Text = Mid(Atslega, 10, 1)
380:    Label144.Text = Mid(Atslega, 11, 1)
390:    Label143.Text = Mid(Atslega, 12, 1)
400:    Label142.Text = Mid(Atslega, 13, 1)

410:    Label122.Text = Mid(frmpvn35.ComboBox1.Text, 1, 1)
420:    Label123.Text = Mid(frmpvn35.ComboBox1.Text, 2, 1)
430:    Label124.Text = Mid(frmpvn35.ComboBox1.Text, 3, 1)
440:    Label125.Text = Mid(frmpvn35.ComboBox1.Text, 4, 1)

450:    Select Case frmpvn35.ComboBox2.SelectedIndex
            ' Turns the index into a zero-padded two-digit number split over two labels. For
            ' example, index 8 gives 9, then "09", so Label127 shows "0" and Label128 shows "9".
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
460:            Label127.Text = Mid((frmpvn35.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
470:            Label128.Text = Mid((frmpvn35.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
            ' Indexes 12 to 17 instead tick one of six labels. An index matching no case, such as
            ' -1 with nothing selected, leaves all of these labels blank.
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

651:    If CInt(Val(GetAtslega("atbildigapersona"))) = 0 Then
660:        Label389.Text = "/" & GetAtslega("DirektorsAmats") & " " & GetAtslega("Direktors") & "/"
671:
        Else
672:        Label389.Text = "/" & GetAtslega("GramatvedisAmats") & " " & GetAtslega("Gramatvedis") & "/"
674:
        End If

9000:   Exit Sub
' Logs the error with its Erl line label, then clears it and returns, so the report goes on with
' whatever labels were already set.
Err_Renamed:
9030:   Call Kluda(Me.Name, "ActiveReport_DataInitialize", Erl, CStr(Err.Number), Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' The Static counter keeps its value between calls on this report instance. Each call copies
    ''' grid row _currentRow into the fields and then advances the counter. With an empty grid, the
    ''' first call already sets EOF and no detail rows print.
    ''' </summary>
    Private Sub arpvn33_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo Err_Renamed
20:     Static _currentRow As Integer

30:     eArgs.EOF = False
50:     If _currentRow > frmpvn35.IGrid1.Rows.Count - 1 Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If

100:
110:    Me.Fields("1").Value = frmpvn35.IGrid1.Cells(_currentRow, "1").Value
120:    Me.Fields("2").Value = frmpvn35.IGrid1.Cells(_currentRow, "2").Value
130:    Me.Fields("3").Value = frmpvn35.IGrid1.Cells(_currentRow, "3").Value
140:    Me.Fields("4").Value = frmpvn35.IGrid1.Cells(_currentRow, "4").Value
150:    Me.Fields("5").Value = frmpvn35.IGrid1.Cells(_currentRow, "5").Value
160:    Me.Fields("6").Value = frmpvn35.IGrid1.Cells(_currentRow, "6").Value
170:    Me.Fields("7").Value = frmpvn35.IGrid1.Cells(_currentRow, "7").Value
180:    Me.Fields("8").Value = frmpvn35.IGrid1.Cells(_currentRow, "8").Value

190:    _currentRow = _currentRow + 1

9000:   Exit Sub
' An error skips the increment, so without setting EOF here the engine would fetch the same
' failing row again.
Err_Renamed:
9030:   Call Kluda(Me.Name, "ActiveReport_FetchData", Erl, CStr(Err.Number), Err.Source, Err.Description)
9040:   Err.Clear()
9060:   eArgs.EOF = True
    End Sub

End Class
