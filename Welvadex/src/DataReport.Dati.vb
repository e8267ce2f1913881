' A landscape section report that fills its header from stored settings and from the controls of
' frmpvn35_1, then prints one detail row per row of that form's IGrid1. DataInitialize runs first:
' it registers the eight fields "1" to "8" and fills the header labels. FetchData then copies one
' grid row into those fields on each call, using a static row counter, until the rows run out.
' Both handlers log errors through Kluda. FetchData also ends the data on an error, so a failure
' never loops.
Partial Public Class DataReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Label385 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label386 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label387 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label390 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' DataInitialize sets this label's text to the signing person's position and name between
    ''' slashes, for example "/Amats Vards/".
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
    ''' Header values are cut into single characters so that each one lands in its own label. If any
    ''' step raises an error, the handler jumps to atcelt and the labels after that step stay unset.
    ''' </summary>
    Private Sub ar_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo atcelt
20:
30:     Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape

100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")
140:    Me.Fields.Add("5")
150:    Me.Fields.Add("6")
160:    Me.Fields.Add("7")
170:    Me.Fields.Add("8")

        ' Characters 3 to 13 of the "PVN" setting go to Label152 down to Label142, in reverse
        ' label order. Mid returns an empty string past the end of the text, so a shorter value
        ' leaves the last labels blank.
        Dim izv As String
290:    izv = GetAtslega("PVN")
        'izvēlētā numuru formāta atšifrējums
300:    Label152.Text = Mid(izv, 3, 1)
310:    Label151.Text = Mid(izv, 4, 1)
320:    Label150.Text = Mid(izv, 5, 1)
330:    Label149.Text = Mid(izv, 6, 1)
340:    Label148.Text = Mid(izv, 7, 1)
350:    Label147.Text = Mid(izv, 8, 1)
360:    Label146.Text = Mid(izv, 9, 1)
370:    Label145.Text = Mid(izv, 10, 1)
380:    Label144.Text = Mid(izv, 11, 1)
390:    Label143.Text = Mid(izv, 12, 1)
400:    Label142.Text = Mid(izv, 13, 1)

        'Gada 20

410:    Label122.Text = Mid(frmpvn35_1.ComboBox1.Text, 1, 1)
420:    Label123.Text = Mid(frmpvn35_1.ComboBox1.Text, 2, 1)
430:    Label124.Text = Mid(frmpvn35_1.ComboBox1.Text, 3, 1)
440:    Label125.Text = Mid(frmpvn35_1.ComboBox1.Text, 4, 1)

        'Taksācijas periods
450:    Select Case frmpvn35_1.ComboBox2.SelectedIndex

            ' Indexes 0 to 11 stand for months. The index plus one is padded to two digits, so
            ' index 2 gives "03", which puts "0" in Label127 and "3" in Label128.
            Case 0 To 11
460:            Label127.Text = Mid((frmpvn35_1.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
470:            Label128.Text = Mid((frmpvn35_1.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)

            ' Indexes 12 to 17 each put a tick in their own label. Any other index, including -1
            ' when nothing is selected, sets no period label.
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

        'Atbildīgās personas paraksta datu izdruka
651:    If CInt(Val(GetAtslega("atbildigapersona"))) = 0 Then
            ' VID autorizācijas gadījumā direktors paraksta kā atbildīgā persona
660:        Label389.Text = "/" & GetAtslega("DirektorsAmats") & " " & GetAtslega("Direktors") & "/"
671:
        Else
            ' VID autorizācijas gadījumā grāmatvedis paraksta kā atbildīgā persona
672:        Label389.Text = "/" & GetAtslega("GramatvedisAmats") & " " & GetAtslega("Gramatvedis") & "/"
674:
        End If
9000:   Exit Sub
' Erl reports the last numbered line label reached before the error. Clearing the error lets the
' sub end normally.
atcelt:
9030:   Kluda("arpvn35_1", "DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' The Static counter keeps its value between calls and is not reset here, so it keeps counting
    ''' for the life of this report instance. For example, with 3 grid rows, calls at 0, 1 and 2
    ''' fill the fields and the fourth call sees 3 &gt; 2 and sets EOF. An empty grid ends the data
    ''' on the first call.
    ''' </summary>
    Private Sub ar_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo atcelt
20:     Static _initState As Integer = 0

30:     eArgs.EOF = False
50:     If _initState > frmpvn35_1.IGrid1.Rows.Count - 1 Then
60:         eArgs.EOF = True
70:         Exit Sub

        End If
100:
110:    Me.Fields("1").Value = frmpvn35_1.IGrid1.Cells(_initState, "DarPartneris").Value
120:    Me.Fields("2").Value = frmpvn35_1.IGrid1.Cells(_initState, "PVNnumurs").Value
130:    Me.Fields("3").Value = frmpvn35_1.IGrid1.Cells(_initState, "DarVeids").Value
140:    Me.Fields("4").Value = frmpvn35_1.IGrid1.Cells(_initState, "Summa").Value
150:    Me.Fields("5").Value = frmpvn35_1.IGrid1.Cells(_initState, "PVN").Value
160:    Me.Fields("6").Value = frmpvn35_1.IGrid1.Cells(_initState, "DokVeids").Value
170:    Me.Fields("7").Value = frmpvn35_1.IGrid1.Cells(_initState, "DokNumurs").Value
180:    Me.Fields("8").Value = frmpvn35_1.IGrid1.Cells(_initState, "DokDatums").Value


190:    _initState = _initState + 1
9000:   Exit Sub
' Setting EOF after logging stops the report from asking for more rows.
atcelt:
9030:   Kluda("arpvn35_1", "FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
9060:   eArgs.EOF = True
    End Sub


End Class
