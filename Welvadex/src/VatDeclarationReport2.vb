' Fills a section report from the Frmpvn09 form. On DataInitialize it defines eight unbound fields
' and writes the header labels from stored keys and the form's combo boxes. Each FetchData call
' then copies one PersonalGrid row into those fields until the rows run out. ActiveReports raises
' ReportStart, then DataInitialize, then FetchData repeatedly, so the fields exist before any row
' is copied. Each handler passes its own errors to Kluda and clears them.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class VatDeclarationReport2
    Inherits GrapeCity.ActiveReports.SectionReport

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
    Private WithEvents Label384 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label385 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label386 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label387 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label390 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Shows the signing person as "/position name/". DataInitialize chooses between the director
    ''' and the bookkeeper by the atbildigapersona key.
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
    ''' The taxpayer number from the PVN key is spread one character per label, skipping its first
    ''' two characters: the third character goes to Label152 and the thirteenth to Label142. Mid
    ''' returns an empty string past the end, so a short number leaves the last labels blank. The
    ''' first four characters of ComboBox1 fill Label122 to Label125 the same way. The
    ''' atbildigapersona key goes through Val, so text that does not start with a number counts as 0
    ''' and selects the director.
    ''' </summary>
    Private Sub arpvn09pvn1iii_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
10:     On Error GoTo ErrorHandler
20:
50:
100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")
140:    Me.Fields.Add("5")
150:    Me.Fields.Add("6")
160:    Me.Fields.Add("7")
170:    Me.Fields.Add("8")

        'Maksātāja reģistrācijas numurs
        Dim NodoklaMaksataja As String
290:    NodoklaMaksataja = GetAtslega("PVN")
300:    Label152.Text = Mid(NodoklaMaksataja, 3, 1)
310:    Label151.Text = Mid(NodoklaMaksataja, 4, 1)
320:    Label150.Text = Mid(NodoklaMaksataja, 5, 1)
330:    Label149.Text = Mid(NodoklaMaksataja, 6, 1)
340:    Label148.Text = Mid(NodoklaMaksataja, 7, 1)
350:    Label147.Text = Mid(NodoklaMaksataja, 8, 1)
360:    Label146.Text = Mid(NodoklaMaksataja, 9, 1)
370:    Label145.Text = Mid(NodoklaMaksataja, 10, 1)
380:    Label144.Text = Mid(NodoklaMaksataja, 11, 1)
390:    Label143.Text = Mid(NodoklaMaksataja, 12, 1)
400:    Label142.Text = Mid(NodoklaMaksataja, 13, 1)

        'Periods
410:    Label122.Text = Mid(Frmpvn09.ComboBox1.Text, 1, 1)
420:    Label123.Text = Mid(Frmpvn09.ComboBox1.Text, 2, 1)
430:    Label124.Text = Mid(Frmpvn09.ComboBox1.Text, 3, 1)
440:    Label125.Text = Mid(Frmpvn09.ComboBox1.Text, 4, 1)

        'Mēnesis
450:    Select Case Frmpvn09.ComboBox2.SelectedIndex
            ' Indexes 0 to 11 become a two-digit month number split over two labels; for example,
            ' index 2 gives "03", so Label127 shows "0" and Label128 shows "3".
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
460:            Label127.Text = Mid((Frmpvn09.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
470:            Label128.Text = Mid((Frmpvn09.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
            ' Indexes 12 to 17 each tick exactly one box and do not write the month digits. Any
            ' other index, including -1 for no selection, writes nothing.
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

        'Atbildīgā persona
651:    If CInt(Val(GetAtslega("atbildigapersona"))) = 0 Then
            'Amats un vārds, uzvārds direktoram
660:        Label389.Text = "/" & GetAtslega("DirektorsAmats") & " " & GetAtslega("Direktors") & "/"
671:
        Else
            'Amats un vārds, uzvārds grāmatvedim
672:        Label389.Text = "/" & GetAtslega("GramatvedisAmats") & " " & GetAtslega("Gramatvedis") & "/"
674:
        End If
9000:   Exit Sub

' Erl gives the numeric label of the failing line. The handler does not rethrow, so the event
' returns normally with whatever labels were already filled.
ErrorHandler:
9030:   Kluda("arpvn09pvn1iii", "DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Returns one grid row per call. The Static counter i keeps its value between calls, so the
    ''' first call reads row 0 and the next reads row 1; once i passes the last index, EOF is set
    ''' and nothing is copied. With three rows, the fourth call reports EOF. Grid columns "Summa"
    ''' and "PVN" feed fields 4 and 5, and the others map by matching names.
    ''' </summary>
    Private Sub arpvn08pvn1iii_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo ErrorHandler

20:     Static i As Integer = 0

30:     eArgs.EOF = False

50:     If i > Frmpvn09.PersonalGrid.Rows.Count - 1 Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If
100:
110:    Me.Fields("1").Value = Frmpvn09.PersonalGrid.Cells(i, "1").Value
120:    Me.Fields("2").Value = Frmpvn09.PersonalGrid.Cells(i, "2").Value
130:    Me.Fields("3").Value = Frmpvn09.PersonalGrid.Cells(i, "3").Value
140:    Me.Fields("4").Value = Frmpvn09.PersonalGrid.Cells(i, "Summa").Value
150:    Me.Fields("5").Value = Frmpvn09.PersonalGrid.Cells(i, "PVN").Value
160:    Me.Fields("6").Value = Frmpvn09.PersonalGrid.Cells(i, "6").Value
170:    Me.Fields("7").Value = Frmpvn09.PersonalGrid.Cells(i, "7").Value
180:    Me.Fields("8").Value = Frmpvn09.PersonalGrid.Cells(i, "8").Value

190:    i = i + 1
9000:   Exit Sub

' i is not advanced when a copy fails. EOF was set False at the top, so without this line the next
' call would retry the same row; setting it here ends fetching instead.
ErrorHandler:
9030:   Kluda("arpvn09pvn1iii", "FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()

9060:   eArgs.EOF = True
    End Sub

    ''' <summary>
    ''' Hands the report itself to arSetAinava before DataInitialize and FetchData run.
    ''' </summary>
    Private Sub arpvn8pvn1iii_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
10:     On Error GoTo ErrorHandler

100:    arSetAinava(Me)

9000:   Exit Sub

' Uses the same report name string as the other two handlers, so all three log under one name.
ErrorHandler:
9030:   Kluda("arpvn09pvn1iii", "ReportStart", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
End Class
