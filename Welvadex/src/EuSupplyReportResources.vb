''' <summary>
''' Fills a tax return section report from the open frmpvn2v01 form and from GetAtslega settings.
''' DataInitialize registers four data fields and writes header labels: VAT number digits, period
''' year and month, and the responsible person. FetchData then supplies one IGrid1 row per call into
''' those fields. Errors in each handler go to Kluda together with the numeric line label.
''' </summary>
Public Class EuSupplyReportResources

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Mid is 1-based and starts at 3, skipping the first two characters, so "LV12345678901" puts
    ''' "1" in Label152 and the last "1" in Label142. Mid past the end returns "", so a shorter
    ''' number leaves the trailing labels blank.
    ''' </summary>
    Private Sub arpvn2v01_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo Err_
20:
100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")

        ' 2. Apliekamās personas PVN reģistrācijas numurs (cipari aiz LV)
        Dim Pvn As String
290:    Pvn = GetAtslega("PVN")
300:    Label152.Text = Mid(Pvn, 3, 1)
310:    Label151.Text = Mid(Pvn, 4, 1)
320:    Label150.Text = Mid(Pvn, 5, 1)
330:    Label149.Text = Mid(Pvn, 6, 1)
340:    Label148.Text = Mid(Pvn, 7, 1)
350:    Label147.Text = Mid(Pvn, 8, 1)
360:    Label146.Text = Mid(Pvn, 9, 1)
370:    Label145.Text = Mid(Pvn, 10, 1)
380:    Label144.Text = Mid(Pvn, 11, 1)
390:    Label143.Text = Mid(Pvn, 12, 1)
400:    Label142.Text = Mid(Pvn, 13, 1)

        ' 1. Periods: gads un mēnesis (2 cipari)
410:    Label122.Text = Mid(frmpvn2v01.ComboBox1.Text, 1, 1)   ' perioda gads
420:    Label123.Text = Mid(frmpvn2v01.ComboBox1.Text, 2, 1)   ' perioda gads
430:    Label124.Text = Mid(frmpvn2v01.ComboBox1.Text, 3, 1)   ' perioda gads
440:    Label125.Text = Mid(frmpvn2v01.ComboBox1.Text, 4, 1)   ' perioda gads
460:    Label127.Text = Mid((1 + frmpvn2v01.ComboBox2.SelectedIndex).ToString("00"), 1, 1)
470:    Label128.Text = Mid((1 + frmpvn2v01.ComboBox2.SelectedIndex).ToString("00"), 2, 1)

        ' Atbildīgā persona
651:    If CInt(Val(GetAtslega("atbildigapersona"))) = 0 Then
            'augstākā amatpersona
660:        Label389.Text = "/" & GetAtslega("DirektorsAmats") & " " & GetAtslega("Direktors") & "/"
            ' Val of an empty or non-numeric setting gives 0, so the director branch is the
            ' default.
            Label21.Text = GetAtslega("DirektorsAmats")
            Label22.Text = GetAtslega("Direktors")
            Label24.Text = ""
671:    Else
672:        Label389.Text = "/" & GetAtslega("GramatvedisAmats") & " " & GetAtslega("Gramatvedis") & "/"
            ' Any nonzero setting selects the accountant instead.
            Label21.Text = GetAtslega("GramatvedisAmats")
            Label22.Text = GetAtslega("Gramatvedis")
            Label24.Text = ""
674:    End If
        ' Atbildīgās personas telefons
700:    Label25.Text = GetAtslega("Phone")

9000:   Exit Sub
' Erl returns the numeric label of the failing line, and the handler then exits, leaving the
' labels set so far in place.
Err_:
9030:   Kluda("arpvn2v01", "DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Static Ind keeps its value between calls, so each call moves one row forward. With 3 rows,
    ''' calls 1 to 3 supply rows 0 to 2 and the fourth call sets EOF.
    ''' </summary>
    Private Sub arpvn2v01_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo Err_
20:     Static Ind As Integer = 0
30:     eArgs.EOF = False
50:     If Ind > (frmpvn2v01.IGrid1.Rows.Count - 1) Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If
110:    Me.Fields("1").Value = frmpvn2v01.IGrid1.Cells(Ind, "ValstsKods").Value
120:    Me.Fields("2").Value = frmpvn2v01.IGrid1.Cells(Ind, "PvnNr").Value
130:    Me.Fields("3").Value = frmpvn2v01.IGrid1.Cells(Ind, "Summa").Value
140:    Me.Fields("4").Value = frmpvn2v01.IGrid1.Cells(Ind, "K").Value
150:    Ind = Ind + 1
9000:   Exit Sub
' Setting EOF after an error stops further row requests.
Err_:
9030:   Kluda("arpvn2v01", "FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
9060:   eArgs.EOF = True
    End Sub

    Private Sub arpvn2v01_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
10:     On Error GoTo Err_
100:    arSetPortrets(Me)
9000:   Exit Sub
Err_:
9030:   Kluda("arpvn2v01", "ReportStart", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
End Class
