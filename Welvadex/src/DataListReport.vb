' A section report that prints the rows of VatEntryForm's PersonalLinesGrid under a filled-in
' header. DataInitialize runs first: it registers fields "1" to "8", fills the header labels from
' GetAtslega values and the form's two combo boxes, and writes the signer line. FetchData then
' copies one grid row per call into those fields until the rows run out. Each handler sends errors
' to Kluda with the Erl line label and clears them.
Partial Public Class DataListReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Label384 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label385 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label386 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label387 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label390 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Receives the signer text built in DataInitialize, either the director's or the accountant's
    ''' title and name between slashes.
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
    ''' The fields must exist before FetchData assigns them, which is why they are added here. When
    ''' BilancesValuta is "EUR", the amount and VAT column captions are switched to euro wording;
    ''' otherwise they are left unchanged.
    ''' </summary>
    Private Sub arpvn37_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo Err_Renamed
20:
50:     If BilancesValuta = "EUR" Then
60:         Label18.Text = "Preču vai pakalpojumu vērtība bez PVN (euro)"
70:         Label19.Text = "PVN (euro)"
80:
        End If

100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")
140:    Me.Fields.Add("5")
150:    Me.Fields.Add("6")
160:    Me.Fields.Add("7")
170:    Me.Fields.Add("8")

        ' Characters 3 to 13 of the PVN key go one per label, from Label152 down to Label142. A
        ' key shorter than 13 characters leaves the trailing labels empty, because Mid returns ""
        ' past the end.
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

410:    Label122.Text = Mid(VatEntryForm.ComboBox1.Text, 1, 1)
420:    Label123.Text = Mid(VatEntryForm.ComboBox1.Text, 2, 1)
430:    Label124.Text = Mid(VatEntryForm.ComboBox1.Text, 3, 1)
440:    Label125.Text = Mid(VatEntryForm.ComboBox1.Text, 4, 1)
450:    Select Case VatEntryForm.ComboBox2.SelectedIndex
            ' For indices 0 to 11, the index plus one becomes a two-digit number split over two
            ' labels; for example, index 4 gives "05", so Label127 shows "0" and Label128 shows
            ' "5". Indices 12 to 17 each tick one label instead, and any other index, including
            ' -1, sets nothing.
            Case 0 To 11
460:            Label127.Text = Mid((VatEntryForm.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
470:            Label128.Text = Mid((VatEntryForm.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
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

651:    Atslega = "atbildigapersona"
        ' Val turns empty or non-numeric text into 0, so in those cases the director is chosen.
        If CInt(Val(GetAtslega(Atslega))) = 0 Then
660:        Label389.Text = "/" + GetAtslega("DirektorsAmats") + " " + GetAtslega("Direktors") + "/"
671:
        Else
672:        Label389.Text = "/" + GetAtslega("GramatvedisAmats") + " " + GetAtslega("Gramatvedis") + "/"
674:
        End If

9000:   Exit Sub
' Any error skips the remaining initialization steps after the failing label, but the report still
' runs.
Err_Renamed:
9030:   Kluda(Me.Name, "DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Fields 4 and 5 read the "Summa" and "PVN" columns, while the other fields read the column
    ''' whose name matches the field name.
    ''' </summary>
    Private Sub arpvn37_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo Err_Renamed
20:
        ' Static keeps the row index for this report instance between FetchData calls. It starts
        ' at 0 and is never reset here.
        Static RecNr1 As Integer

30:     eArgs.EOF = False

50:     If RecNr1 > VatEntryForm.PersonalLinesGrid.Rows.Count - 1 Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If

100:
110:    Fields("1").Value = VatEntryForm.PersonalLinesGrid.Cells(RecNr1, "1").Value
120:    Fields("2").Value = VatEntryForm.PersonalLinesGrid.Cells(RecNr1, "2").Value
130:    Fields("3").Value = VatEntryForm.PersonalLinesGrid.Cells(RecNr1, "3").Value
140:    Fields("4").Value = VatEntryForm.PersonalLinesGrid.Cells(RecNr1, "Summa").Value
150:    Fields("5").Value = VatEntryForm.PersonalLinesGrid.Cells(RecNr1, "PVN").Value
160:    Fields("6").Value = VatEntryForm.PersonalLinesGrid.Cells(RecNr1, "6").Value
170:    Fields("7").Value = VatEntryForm.PersonalLinesGrid.Cells(RecNr1, "7").Value
180:    Fields("8").Value = VatEntryForm.PersonalLinesGrid.Cells(RecNr1, "8").Value

190:    RecNr1 = RecNr1 + 1

9000:   Exit Sub
' Setting EOF ends the data after a failure, so the report does not request the same row again.
Err_Renamed:
9030:   Kluda(Me.Name, "FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()

9060:   eArgs.EOF = True
    End Sub

    ''' <summary>
    ''' arSetAinava is given the whole report before any data is fetched.
    ''' </summary>
    Private Sub arpvn_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
10:     On Error GoTo Err_Renamed
100:    arSetAinava(Me)
9000:   Exit Sub
' Logs the failure and clears it, so the report still continues.
Err_Renamed:
9030:   Kluda(Me.Name, "ReportStart", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

End Class
