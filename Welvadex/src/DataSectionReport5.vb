' The two imports let the handlers below name report types such as PageOrientation and
' FetchEventArgs without full qualification.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class DataSectionReport5
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' These controls are declared WithEvents so they can take Handles clauses. Of them, only
    ''' Label389 is written by the handlers below.
    ''' </summary>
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
    ''' Receives the "/role name/" signer text built at the end of DataInitialize.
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
	''' Runs before any FetchData call. It switches the page to landscape and registers nine unbound
	''' fields named "1" to "9", which FetchData fills. It then spreads strings over
	''' single-character labels with the 1-based Mid. Characters 3 to 13 of the "PVN" value go to
	''' Label152 down to Label142. The first four characters of ComboBox1 go to Label122 to
	''' Label125. Mid returns an empty string past the end, so a short string leaves labels blank.
	''' For the signer, Val turns text that does not start with a number into 0, so the director
	''' pair is chosen in that case too.
	''' </summary>
	Private Sub arpvn36_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize

10:     On Error GoTo ErrorHandler
20:
        '-------------------------------------------------------------------------------

30:		Me.PageSettings.Orientation = PageOrientation.Landscape

100:	Me.Fields.Add("1")
110:	Me.Fields.Add("2")
120:	Me.Fields.Add("3")
130:	Me.Fields.Add("4")
140:	Me.Fields.Add("5")
150:	Me.Fields.Add("6")
160:	Me.Fields.Add("7")
170:	Me.Fields.Add("8")
180:	Me.Fields.Add("9")

        '-------------------------------------------------------------------------------
290:	Dim atslegasgodaa As String = GetAtslega("PVN")
																					' Atslegšu dati
        '-------------------------------------------------------------------------------
300:	Label152.Text = Mid(atslegasgodaa, 3, 1)
310:	Label151.Text = Mid(atslegasgodaa, 4, 1)
320:	Label150.Text = Mid(atslegasgodaa, 5, 1)
330:	Label149.Text = Mid(atslegasgodaa, 6, 1)
340:	Label148.Text = Mid(atslegasgodaa, 7, 1)
350:	Label147.Text = Mid(atslegasgodaa, 8, 1)
360:	Label146.Text = Mid(atslegasgodaa, 9, 1)
370:	Label145.Text = Mid(atslegasgodaa, 10, 1)
380:	Label144.Text = Mid(atslegasgodaa, 11, 1)
390:	Label143.Text = Mid(atslegasgodaa, 12, 1)
400:	Label142.Text = Mid(atslegasgodaa, 13, 1)

        '-------------------------------------------------------------------------------
410:	Label122.Text = Mid(frmpvn36.ComboBox1.Text, 1, 1)
420:	Label123.Text = Mid(frmpvn36.ComboBox1.Text, 2, 1)
430:	Label124.Text = Mid(frmpvn36.ComboBox1.Text, 3, 1)
440:	Label125.Text = Mid(frmpvn36.ComboBox1.Text, 4, 1)

        '-------------------------------------------------------------------------------
450:	Select Case frmpvn36.ComboBox2.SelectedIndex
			' Indexes 0 to 11 become the two-digit numbers 01 to 12, split over two labels. For
			' example, index 8 gives 9, which becomes "09", so Label127 shows "0" and Label128
			' shows "9".
			Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
460:			Label127.Text = Mid((frmpvn36.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
470:			Label128.Text = Mid((frmpvn36.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
			' Indexes 12 to 17 put a check mark in one label each and leave the digit labels
			' unset. Any other index, such as -1 when nothing is selected, sets nothing.
			Case 12
480:			Label119.Text = "√"
			Case 13
500:			Label131.Text = "√"
			Case 14
520:			Label133.Text = "√"
			Case 15
540:			Label135.Text = "√"
			Case 16
560:			Label137.Text = "√"
			Case 17
580:			Label139.Text = "√"
		End Select

        '-------------------------------------------------------------------------------
651:	If CInt(Val(GetAtslega("atbildigapersona"))) = 0 Then
660:		Label389.Text = "/" & GetAtslega("DirektorsAmats") & " " & GetAtslega("Direktors") & "/"
		Else
672:		Label389.Text = "/" & GetAtslega("GramatvedisAmats") & " " & GetAtslega("Gramatvedis") & "/"
		End If

        '-------------------------------------------------------------------------------
9000:	Exit Sub
' Logs the method name, the Erl label of the failing line and the error details through Kluda,
' then clears the error and returns. Steps after the failing line are skipped, so their labels
' keep their designer text.
ErrorHandler:
        '-------------------------------------------------------------------------------
9030:	Kluda("arpvn36", "ActiveReport_DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
9040:	Err.Clear()
        '-------------------------------------------------------------------------------
	End Sub

	''' <summary>
	''' The report raises this handler once per record until EOF is set. The Static counter is kept
	''' per report instance across calls. Each call copies grid columns "1" to "9" of the current
	''' row into the same-named fields, then advances. With 3 rows, calls use rows 0, 1 and 2. The
	''' fourth call sees 3 &gt; 2 and ends, and an empty grid yields no records.
	''' </summary>
	Private Sub arpvn36_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

10:     On Error GoTo ErrorHandler
        '-------------------------------------------------------------------------------
20:		Static _currentRow As Integer = 0
30:		eArgs.EOF = False
        '-------------------------------------------------------------------------------
50:		If _currentRow > frmpvn36.IGrid1.Rows.Count - 1 Then
60:			eArgs.EOF = True
70:			Exit Sub
		End If

        '-------------------------------------------------------------------------------
110:	Me.Fields("1").Value = frmpvn36.IGrid1.Cells(_currentRow, "1").Value
120:	Me.Fields("2").Value = frmpvn36.IGrid1.Cells(_currentRow, "2").Value
130:	Me.Fields("3").Value = frmpvn36.IGrid1.Cells(_currentRow, "3").Value
140:	Me.Fields("4").Value = frmpvn36.IGrid1.Cells(_currentRow, "4").Value
150:	Me.Fields("5").Value = frmpvn36.IGrid1.Cells(_currentRow, "5").Value
160:	Me.Fields("6").Value = frmpvn36.IGrid1.Cells(_currentRow, "6").Value
170:	Me.Fields("7").Value = frmpvn36.IGrid1.Cells(_currentRow, "7").Value
180:	Me.Fields("8").Value = frmpvn36.IGrid1.Cells(_currentRow, "8").Value
181:	Me.Fields("9").Value = frmpvn36.IGrid1.Cells(_currentRow, "9").Value
190:	_currentRow += 1

        '-------------------------------------------------------------------------------
9000:	Exit Sub
' A failing cell is logged and ends the data at that row. The counter is not advanced, because the
' increment comes after the copies.
ErrorHandler:
        '-------------------------------------------------------------------------------
9030:	Kluda("arpvn36", "ActiveReport_FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040:	Err.Clear()
9060:	eArgs.EOF = True
        '-------------------------------------------------------------------------------
	End Sub

End Class
