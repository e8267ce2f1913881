' Builds a landscape section report. DataInitialize defines eight fields and fills fixed labels
' from stored settings read by GetAtslega and from controls on frmpvn37_1. FetchData then copies
' one IGrid1 row into those fields per call until the rows run out. Errors in either handler are
' passed to Kluda, along with the failing line label.
Imports VB = Microsoft.VisualBasic
Partial Public Class DataSectionReport6
    Inherits GrapeCity.ActiveReports.SectionReport
    Private WithEvents Label384 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label385 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label386 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label387 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label390 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Receives the signer text, written between slashes as role then name.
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
    ''' Runs before any fetch, so fields "1" to "8" exist by the time FetchData assigns them. Val
    ''' turns a non-numeric "atbildigapersona" setting into 0, which selects the director's role and
    ''' name. Any other number selects the accountant's.
    ''' </summary>
    Private Sub ar_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize

10:     On Error GoTo ErrorHandler

30:     PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape

100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")
140:    Me.Fields.Add("5")
150:    Me.Fields.Add("6")
160:    Me.Fields.Add("7")
170:    Me.Fields.Add("8")


        ' Holds the "PVN" setting. Its characters 3 to 13 go one per label, and the first two are
        ' skipped. If the text is shorter, Mid returns an empty string, so the remaining labels
        ' stay blank.
        Dim Txt As String

290:    Txt = GetAtslega("PVN")

300:    Label152.Text = VB.Mid(Txt, 3, 1)
310:    Label151.Text = VB.Mid(Txt, 4, 1)
320:    Label150.Text = VB.Mid(Txt, 5, 1)
330:    Label149.Text = VB.Mid(Txt, 6, 1)
340:    Label148.Text = VB.Mid(Txt, 7, 1)
350:    Label147.Text = VB.Mid(Txt, 8, 1)
360:    Label146.Text = VB.Mid(Txt, 9, 1)
370:    Label145.Text = VB.Mid(Txt, 10, 1)
380:    Label144.Text = VB.Mid(Txt, 11, 1)
390:    Label143.Text = VB.Mid(Txt, 12, 1)
400:    Label142.Text = VB.Mid(Txt, 13, 1)


410:    Label122.Text = VB.Mid(frmpvn37_1.ComboBox1.Text, 1, 1)
420:    Label123.Text = VB.Mid(frmpvn37_1.ComboBox1.Text, 2, 1)
430:    Label124.Text = VB.Mid(frmpvn37_1.ComboBox1.Text, 3, 1)
440:    Label125.Text = VB.Mid(frmpvn37_1.ComboBox1.Text, 4, 1)

450:    Select Case frmpvn37_1.ComboBox2.SelectedIndex
            ' Indexes 0 to 11 are written as a two-digit number split over two labels. For
            ' example, index 4 gives 5, then "05", so Label127 gets "0" and Label128 gets "5".
            ' Indexes 12 to 17 each tick a single label instead. Any other index sets nothing.
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
460:            Label127.Text = VB.Mid((frmpvn37_1.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
470:            Label128.Text = VB.Mid((frmpvn37_1.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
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


651:    If CInt(Val(GetAtslega("atbildigapersona"))) = 0 Then
660:        Label389.Text = "/" & GetAtslega("DirektorsAmats") & " " & GetAtslega("Direktors") & "/"
        Else
672:        Label389.Text = "/" & GetAtslega("GramatvedisAmats") & " " & GetAtslega("Gramatvedis") & "/"
        End If

9000:   Exit Sub

' Logs the error and clears it. Labels set before the failure keep their values.
ErrorHandler:
9030:   Kluda("arpvn37_1", "DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()

    End Sub

    ''' <summary>
    ''' The Static counter is the grid row index and persists between calls. It is never reset at
    ''' EOF. For example, with three rows, calls read rows 0, 1 and 2, and the fourth call signals
    ''' EOF. With an empty grid, EOF comes on the first call.
    ''' </summary>
    Private Sub arpvn37_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

10:     On Error GoTo ErrorHandler

20:     Static _bandHeight As Integer = 0

30:     eArgs.EOF = False

50:     If _bandHeight > frmpvn37_1.IGrid1.Rows.Count - 1 Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If

110:    Me.Fields("1").Value = frmpvn37_1.IGrid1.Cells(_bandHeight, "DarPartneris").Value
120:    Me.Fields("2").Value = frmpvn37_1.IGrid1.Cells(_bandHeight, "PVNnumurs").Value
130:    Me.Fields("3").Value = frmpvn37_1.IGrid1.Cells(_bandHeight, "PVNdeklnr").Value
140:    Me.Fields("4").Value = frmpvn37_1.IGrid1.Cells(_bandHeight, "Summa").Value
150:    Me.Fields("5").Value = frmpvn37_1.IGrid1.Cells(_bandHeight, "PVN").Value
160:    Me.Fields("6").Value = frmpvn37_1.IGrid1.Cells(_bandHeight, "DokVeids").Value
170:    Me.Fields("7").Value = frmpvn37_1.IGrid1.Cells(_bandHeight, "DokNumurs").Value
180:    Me.Fields("8").Value = frmpvn37_1.IGrid1.Cells(_bandHeight, "DokDatums").Value

190:    _bandHeight = _bandHeight + 1

9000:   Exit Sub

' Setting EOF here ends the data stream, so a failing row stops the report instead of being
' requested again.
ErrorHandler:
9030:   Kluda("arpvn37_1", "FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()

9060:   eArgs.EOF = True

    End Sub


End Class
