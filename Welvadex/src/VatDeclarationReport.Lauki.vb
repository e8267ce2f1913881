' Fills a section report from the VAT input form. On DataInitialize it registers eight fields
' named "1" to "8" and writes the header labels one character per box. Those characters come from
' a stored setting, from the first ComboBox's text and from the second ComboBox's selected index,
' and the handler then builds a signer line. FetchData then copies one VatGrid row into those
' fields on each call until the rows run out. Each handler passes errors to Kluda with the line
' label from Erl and clears them instead of throwing, and VatInputForm's controls are read
' directly, so they must be filled in before the report runs.
Partial Public Class VatDeclarationReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Label384 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label385 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label386 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label387 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label390 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label389 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    ' The designer part declares these labels; this second declaration stays out of the build.
#If False Then
    Private Property Label142 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label143 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label144 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label145 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label146 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label147 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label148 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label149 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label150 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label151 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label152 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label122 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label123 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label124 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label125 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label127 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label128 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label133 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label131 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label119 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label135 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label137 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Property Label139 As GrapeCity.ActiveReports.SectionReportModel.Label
#End If

    Private Sub VatDeclarationReport_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo ErrorHandler
20:     Dim Atslega As String
50:     Dim Parskats As String
100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")
140:    Me.Fields.Add("5")
150:    Me.Fields.Add("6")
160:    Me.Fields.Add("7")
170:    Me.Fields.Add("8")

        'PVN
290:    Atslega = "PVN"
        ' Characters 3 to 13 of the value go one per box, from Label152 down to Label142. Mid
        ' returns an empty string past the end, so a value of 8 characters fills Label152 through
        ' Label147 and leaves the rest blank.
        Parskats = GetAtslega(Atslega)
300:    Me.Label152.Text = Mid(Parskats, 3, 1)
310:    Me.Label151.Text = Mid(Parskats, 4, 1)
320:    Me.Label150.Text = Mid(Parskats, 5, 1)
330:    Me.Label149.Text = Mid(Parskats, 6, 1)
340:    Me.Label148.Text = Mid(Parskats, 7, 1)
350:    Me.Label147.Text = Mid(Parskats, 8, 1)
360:    Me.Label146.Text = Mid(Parskats, 9, 1)
370:    Me.Label145.Text = Mid(Parskats, 10, 1)
380:    Me.Label144.Text = Mid(Parskats, 11, 1)
390:    Me.Label143.Text = Mid(Parskats, 12, 1)
400:    Me.Label142.Text = Mid(Parskats, 13, 1)
410:    Me.Label122.Text = Mid(VatInputForm.ComboBox1.Text, 1, 1)
420:    Me.Label123.Text = Mid(VatInputForm.ComboBox1.Text, 2, 1)
430:    Me.Label124.Text = Mid(VatInputForm.ComboBox1.Text, 3, 1)
440:    Me.Label125.Text = Mid(VatInputForm.ComboBox1.Text, 4, 1)
450:    Select Case VatInputForm.ComboBox2.SelectedIndex
            ' The first twelve indexes become a two-digit number split across two boxes. For
            ' example, index 2 becomes "03", so Label127 gets "0" and Label128 gets "3".
            Case 0 To 11
460:            Me.Label127.Text = Mid((VatInputForm.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
470:            Me.Label128.Text = Mid((VatInputForm.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
            ' Indexes 12 to 17 each tick a single label of their own instead of filling the number
            ' boxes. Any other index, including -1 when nothing is selected, leaves every one of
            ' these labels untouched.
            Case 12
480:            Me.Label119.Text = "√"
            Case 13
500:            Me.Label131.Text = "√"
            Case 14
520:            Me.Label133.Text = "√"
            Case 15
540:            Me.Label135.Text = "√"
            Case 16
560:            Me.Label137.Text = "√"
            Case 17
580:            Me.Label139.Text = "√"
        End Select
651:    Atslega = "atbildigapersona"
        ' Val turns non-numeric text into 0, so the director pair is printed unless the setting
        ' parses to a non-zero number. Either pair is wrapped in slashes, as "/Title Name/".
        If CInt(Val(GetAtslega(Atslega))) = 0 Then
660:        Me.Label389.Text = "/" & GetAtslega("DirektorsAmats") & " " & GetAtslega("Direktors") & "/"
        Else
672:        Me.Label389.Text = "/" & GetAtslega("GramatvedisAmats") & " " & GetAtslega("Gramatvedis") & "/"
        End If
9000:   Exit Sub
' Reports the error with the handler name and the failing line label, then clears it. Labels set
' before the failure keep their text, and the rest stay as designed.
ErrorHandler:
9030:   Kluda(Me.Name, "DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Maps grid row r onto the eight fields. Fields 4 and 5 read the columns "Summa" and "PVN",
    ''' and the others read the column of the same name. Because r is Static it keeps its value
    ''' between calls, so each call moves on by one row. With 3 rows, the calls with r at 0, 1 and 2
    ''' supply data, and the fourth call sets EOF.
    ''' </summary>
    Private Sub VatDeclarationReport_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo ErrorHandler
20:     Static r As Integer
30:     eArgs.EOF = False
50:     If r > VatInputForm.VatGrid.Rows.Count - 1 Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If
110:    Me.Fields.Item("1").Value = VatInputForm.VatGrid.Cells(r, "1").Value
120:    Me.Fields.Item("2").Value = VatInputForm.VatGrid.Cells(r, "2").Value
130:    Me.Fields.Item("3").Value = VatInputForm.VatGrid.Cells(r, "3").Value
140:    Me.Fields.Item("4").Value = VatInputForm.VatGrid.Cells(r, "Summa").Value
150:    Me.Fields.Item("5").Value = VatInputForm.VatGrid.Cells(r, "PVN").Value
160:    Me.Fields.Item("6").Value = VatInputForm.VatGrid.Cells(r, "6").Value
170:    Me.Fields.Item("7").Value = VatInputForm.VatGrid.Cells(r, "7").Value
180:    Me.Fields.Item("8").Value = VatInputForm.VatGrid.Cells(r, "8").Value
190:    r = r + 1
9000:   Exit Sub
' Setting EOF after the error is logged ends the data, so a row that keeps failing does not make
' the report ask again and again.
ErrorHandler:
9030:   Kluda(Me.Name, "FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
9060:   eArgs.EOF = True
    End Sub

    ''' <summary>
    ''' Passes the report to arSetAinava when the report starts, before any row is fetched.
    ''' </summary>
    Private Sub VatDeclarationReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
10:     On Error GoTo ErrorHandler

100:    arSetAinava(Me)

9000:   Exit Sub
' Logs the error and clears it, so the report still runs without whatever arSetAinava would have
' applied.
ErrorHandler:
9030:   Kluda(Me.Name, "ReportStart", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
End Class
