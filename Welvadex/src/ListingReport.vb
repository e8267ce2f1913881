' Builds a section report from VatEntryForm. DataInitialize declares nine unbound fields named "1"
' to "9" and fills header labels from stored settings and the form's two combo boxes. FetchData
' then copies one ServicesGrid row per call into those fields until the rows run out. The fields
' have to exist before FetchData assigns them, and DataInitialize runs first, so that holds. Each
' handler traps its errors, passes the failing line label and error details to Module1.Kluda, and
' clears the error.
Partial Public Class ListingReport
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
    ''' Shows the signer line that DataInitialize builds as "/title name/" from stored settings.
    ''' </summary>
    Private WithEvents Label389 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' Renames the two value labels when BilancesValuta is "EUR". It splits the "PVN" setting and
    ''' ComboBox1's text into one character per label: for example, characters 3 to 13 of the
    ''' setting go to Label152 down to Label142, and Mid$ gives an empty label where the text is too
    ''' short. It also picks the signer from "atbildigapersona": a value that Val reads as zero,
    ''' including non-numeric text, selects the director keys, and any other value selects the
    ''' accountant keys.
    ''' </summary>
    Private Sub arpvn36_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
10:     On Error GoTo ErrorHandler

50:     If BilancesValuta = "EUR" Then
60:         Label18.Text = "Vērtība, no kuras aprēķināts PVN (euro)"
70:         Label19.Text = "PVN (euro)"
        End If

100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")
140:    Me.Fields.Add("5")
150:    Me.Fields.Add("6")
160:    Me.Fields.Add("7")
170:    Me.Fields.Add("8")
180:    Me.Fields.Add("9")

290:    Dim sPVN As String = Module1.GetAtslega("PVN")

300:    Label152.Text = Mid$(sPVN, 3, 1)
310:    Label151.Text = Mid$(sPVN, 4, 1)
320:    Label150.Text = Mid$(sPVN, 5, 1)
330:    Label149.Text = Mid$(sPVN, 6, 1)
340:    Label148.Text = Mid$(sPVN, 7, 1)
350:    Label147.Text = Mid$(sPVN, 8, 1)
360:    Label146.Text = Mid$(sPVN, 9, 1)
370:    Label145.Text = Mid$(sPVN, 10, 1)
380:    Label144.Text = Mid$(sPVN, 11, 1)
390:    Label143.Text = Mid$(sPVN, 12, 1)
400:    Label142.Text = Mid$(sPVN, 13, 1)

410:    Label122.Text = Mid$(VatEntryForm.ComboBox1.Text, 1, 1)
420:    Label123.Text = Mid$(VatEntryForm.ComboBox1.Text, 2, 1)
430:    Label124.Text = Mid$(VatEntryForm.ComboBox1.Text, 3, 1)
440:    Label125.Text = Mid$(VatEntryForm.ComboBox1.Text, 4, 1)


450:    Select Case VatEntryForm.ComboBox2.SelectedIndex

            ' Indexes 0 to 11 become a two-digit number split over two labels: index 4 gives "05",
            ' so Label127 shows "0" and Label128 shows "5".
            Case 0 To 11
460:            Label127.Text = Mid$((VatEntryForm.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
470:            Label128.Text = Mid$((VatEntryForm.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)

            ' Each of indexes 12 to 17 puts a check mark in its own label; any other index, such
            ' as no selection, marks nothing.
            Case 12
480:            Label119.Text = "√"

            Case 13
500:            Label131.Text = "√"

            Case 14
520:            Label133.Text = "√"

            Case 15
540:            Label135.Text = "√"

            Case 16
560:            Label137.Text = "√"

            Case 17
580:            Label139.Text = "√"

        End Select

651:    If CInt(Val(Module1.GetAtslega("atbildigapersona"))) = 0 Then

660:        Label389.Text = "/" & Module1.GetAtslega("DirektorsAmats") & " " & Module1.GetAtslega("Direktors") & "/"
        Else
672:        Label389.Text = "/" & Module1.GetAtslega("GramatvedisAmats") & " " & Module1.GetAtslega("Gramatvedis") & "/"

        End If


9000:   Exit Sub
' Any error skips the remaining steps of the routine, so some labels may keep their design-time
' text.
ErrorHandler:
9030:   Module1.Kluda(Me.Name, "DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()

    End Sub

    ''' <summary>
    ''' The Static counter keeps its value between calls, so each call reads the next grid row. EOF
    ''' becomes True once the counter passes the last row index; with an empty grid, that happens on
    ''' the first call.
    ''' </summary>
    Private Sub arpvn36_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo ErrorHandler
20:     Static _initStage As Integer = 0
30:     eArgs.EOF = False

50:     If _initStage > VatEntryForm.ServicesGrid.Rows.Count - 1 Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If


110:    Me.Fields("1").Value = VatEntryForm.ServicesGrid.Cells(_initStage, "1").Value
120:    Me.Fields("2").Value = VatEntryForm.ServicesGrid.Cells(_initStage, "2").Value
130:    Me.Fields("3").Value = VatEntryForm.ServicesGrid.Cells(_initStage, "3").Value
140:    Me.Fields("4").Value = VatEntryForm.ServicesGrid.Cells(_initStage, "4").Value
150:    Me.Fields("5").Value = VatEntryForm.ServicesGrid.Cells(_initStage, "5").Value
160:    Me.Fields("6").Value = VatEntryForm.ServicesGrid.Cells(_initStage, "6").Value
170:    Me.Fields("7").Value = VatEntryForm.ServicesGrid.Cells(_initStage, "7").Value
180:    Me.Fields("8").Value = VatEntryForm.ServicesGrid.Cells(_initStage, "8").Value
181:    Me.Fields("9").Value = VatEntryForm.ServicesGrid.Cells(_initStage, "9").Value


190:    _initStage = _initStage + 1

9000:   Exit Sub

' Sets EOF after the error is logged, so a failing row ends the data feed instead of being fetched
' again.
ErrorHandler:
9030:   Module1.Kluda(Me.Name, "FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()

9060:   eArgs.EOF = True
    End Sub

    ''' <summary>
    ''' Hands the report to Module1.arSetAinava before any data is read.
    ''' </summary>
    Private Sub arpvn36_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
10:     On Error GoTo ErrorHandler

100:    Module1.arSetAinava(Me)

9000:   Exit Sub
' Logs the error and clears it, so the report still goes on to run.
ErrorHandler:
9030:   Module1.Kluda(Me.Name, "ReportStart", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub


End Class
