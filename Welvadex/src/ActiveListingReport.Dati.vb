' Builds a section report whose nine fields are fed row by row from Frmpvn09.SummaryGrid.
' ReportStart runs arSetAinava on the report. DataInitialize registers fields "1" to "9" and
' copies single characters of the stored "PVN" value and of the ComboBox1 text into labels. It
' also marks the period picked in ComboBox2 and writes the signer line. FetchData assigns values
' to those named fields and advances a static row counter until the grid runs out. Each handler
' passes failures to Kluda with its procedure name and Erl.
Partial Public Class ActiveListingReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Label380 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label381 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label382 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label383 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label384 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label385 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label386 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label387 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label390 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' DataInitialize sets this to "/position name/". A value of "atbildigapersona" that Val reads
    ''' as 0, including non-numeric text, picks the director pair; any other value picks the
    ''' accountant pair.
    ''' </summary>
    Private WithEvents Label389 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line

#Region "Funkciju lietotajs"

    ''' <summary>
    ''' Field names "1" to "9" match the grid column keys read in FetchData, so the two lists have
    ''' to change together.
    ''' </summary>
    Private Sub ActiveListingReport_DataInitialize(sender As Object, eArgs As EventArgs) Handles Me.DataInitialize
10:     On Error GoTo Err_
20:
100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")
140:    Me.Fields.Add("5")
150:    Me.Fields.Add("6")
160:    Me.Fields.Add("7")
170:    Me.Fields.Add("8")
180:    Me.Fields.Add("9")

        ' Characters 3 to 13 of this value go one each into Label152 down to Label142, and the
        ' first two characters are skipped. Mid gives an empty string for any position past the
        ' end, so a short value leaves the trailing labels blank.
        Dim Atslega As String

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

410:    Label122.Text = Mid(Frmpvn09.ComboBox1.Text, 1, 1)
420:    Label123.Text = Mid(Frmpvn09.ComboBox1.Text, 2, 1)
430:    Label124.Text = Mid(Frmpvn09.ComboBox1.Text, 3, 1)
440:    Label125.Text = Mid(Frmpvn09.ComboBox1.Text, 4, 1)

450:    Select Case Frmpvn09.ComboBox2.SelectedIndex
            ' Indices 0 to 11 become a two-digit number split over two labels. For example, index
            ' 2 gives "03", so Label127 shows "0" and Label128 shows "3".
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
460:            Label127.Text = Mid((Frmpvn09.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
470:            Label128.Text = Mid((Frmpvn09.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
            ' Indices 12 to 17 each tick exactly one label instead. Any other index, including -1
            ' when nothing is selected, changes no label.
            Case 12 'Gads
480:            Label119.Text = "√"
490:
            Case 13 ' 1. ceturksnis
500:            Label131.Text = "√"
510:
            Case 14 ' 2. ceturksnis
520:            Label133.Text = "√"
530:
            Case 15 ' 3. ceturksnis
540:            Label135.Text = "√"
550:
            Case 16 ' 4. ceturksnis
560:            Label137.Text = "√"
570:
            Case 17 ' 1. pusgads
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
' After an error the handler logs it, clears it and returns. Labels meant to be set after the
' failing line stay as they were, and the report still proceeds to FetchData.
Err_:
9030:   Kluda("arpvn09pvn1ii", "DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' The Static nRec keeps its value between calls, so each call reads the next grid row,
    ''' starting at 0. With 3 rows, the calls read rows 0, 1 and 2; the fourth call finds nRec = 3
    ''' &gt; 2 and sets EOF without touching the fields.
    ''' </summary>
    Private Sub ActiveListingReport_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo Err_

20:     Static nRec As Integer
30:     eArgs.EOF = False

50:     If nRec > Frmpvn09.SummaryGrid.Rows.Count - 1 Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If

100:    '.Value vai.FormattedValue, ja gridam TextBox bez formata
110:    Me.Fields("1").Value = Frmpvn09.SummaryGrid.Cells(nRec, "1").Value
120:    Me.Fields("2").Value = Frmpvn09.SummaryGrid.Cells(nRec, "2").Value
130:    Me.Fields("3").Value = Frmpvn09.SummaryGrid.Cells(nRec, "3").Value
140:    Me.Fields("4").Value = Frmpvn09.SummaryGrid.Cells(nRec, "4").Value
150:    Me.Fields("5").Value = Frmpvn09.SummaryGrid.Cells(nRec, "5").Value
160:    Me.Fields("6").Value = Frmpvn09.SummaryGrid.Cells(nRec, "6").Value
170:    Me.Fields("7").Value = Frmpvn09.SummaryGrid.Cells(nRec, "7").Value
180:    Me.Fields("8").Value = Frmpvn09.SummaryGrid.Cells(nRec, "8").Value
181:    Me.Fields("9").Value = Frmpvn09.SummaryGrid.Cells(nRec, "9").Value

190:    nRec += 1

9000:   Exit Sub
' Setting EOF here ends the data feed on any failure, so the report does not ask for further rows.
Err_:
9030:   Kluda("arpvn09pvn1ii", "FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
9060:   eArgs.EOF = True
    End Sub

    ''' <summary>
    ''' A failure in arSetAinava is only logged and cleared, so report generation goes on.
    ''' </summary>
    Private Sub ActiveListingReport_ReportStart(sender As Object, eArgs As EventArgs) Handles Me.ReportStart
10:     On Error GoTo Err_

100:    arSetAinava(Me)

9000:   Exit Sub
Err_:
9030:   Kluda("arpvn09pvn1ii", "ReportStart", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

#End Region

End Class
