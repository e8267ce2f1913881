' Fills a section report whose header labels show single characters of stored settings and form
' choices, and whose detail records come from a grid on VatInputForm. ReportStart hands the report
' to arSetAinava, DataInitialize declares fields "1" to "8" and fills the header, and FetchData
' then copies one grid row into those fields per call until the rows run out. The row position
' lives in a Static counter inside FetchData. Each handler passes any runtime error to Kluda with
' its own name and Erl, then clears it.
Partial Public Class DesignedSectionReport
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
  Private Property Label131 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Property Label133 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Property Label119 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Property Label135 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Property Label137 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Property Label139 As GrapeCity.ActiveReports.SectionReportModel.Label
#End If
  Private WithEvents Label385 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Label386 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Label387 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Label390 As GrapeCity.ActiveReports.SectionReportModel.Label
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
  ''' The field names added here must match the ones FetchData assigns. Label389 gets the
  ''' "DirektorsAmats"/"Direktors" pair, wrapped in slashes, when "atbildigapersona" reads as 0
  ''' through Val and CInt, which also happens for non-numeric text. Otherwise it gets the
  ''' "GramatvedisAmats"/"Gramatvedis" pair.
  ''' </summary>
  Private Sub arpvn08pvnli_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10: On Error GoTo ErrorHandler
20:
100: Me.Fields.Add("1")
110: Me.Fields.Add("2")
120: Me.Fields.Add("3")
130: Me.Fields.Add("4")
140: Me.Fields.Add("5")
150: Me.Fields.Add("6")
160: Me.Fields.Add("7")
170: Me.Fields.Add("8")
290: ' Nodokļa numurs
    Dim ar_nodoklisPVN As String
    ' Characters 3 to 13 go one each to Label152 down to Label142, so the first two are not shown.
    ' Mid gives an empty string past the end, so a 10-character value leaves Label144, Label143
    ' and Label142 blank. ComboBox1's first four characters fill Label122 to Label125 the same
    ' way.
    ar_nodoklisPVN = GetAtslega("PVN")
300: Label152.Text = Mid(ar_nodoklisPVN, 3, 1)
310: Label151.Text = Mid(ar_nodoklisPVN, 4, 1)
320: Label150.Text = Mid(ar_nodoklisPVN, 5, 1)
330: Label149.Text = Mid(ar_nodoklisPVN, 6, 1)
340: Label148.Text = Mid(ar_nodoklisPVN, 7, 1)
350: Label147.Text = Mid(ar_nodoklisPVN, 8, 1)
360: Label146.Text = Mid(ar_nodoklisPVN, 9, 1)
370: Label145.Text = Mid(ar_nodoklisPVN, 10, 1)
380: Label144.Text = Mid(ar_nodoklisPVN, 11, 1)
390: Label143.Text = Mid(ar_nodoklisPVN, 12, 1)
400: Label142.Text = Mid(ar_nodoklisPVN, 13, 1)
410: Label122.Text = Mid$(VatInputForm.ComboBox1.Text, 1, 1)
420: Label123.Text = Mid$(VatInputForm.ComboBox1.Text, 2, 1)
430: Label124.Text = Mid$(VatInputForm.ComboBox1.Text, 3, 1)
440: Label125.Text = Mid$(VatInputForm.ComboBox1.Text, 4, 1)
450: Select Case VatInputForm.ComboBox2.SelectedIndex
      ' Indexes 0 to 11 print as a two-digit number one above the index, one digit per label:
      ' index 2 gives "03", so Label127 shows "0" and Label128 shows "3".
      Case 0 To 11
460:    Label127.Text = Mid((VatInputForm.ComboBox2.SelectedIndex + 1).ToString("00"), 1, 1)
470:    Label128.Text = Mid((VatInputForm.ComboBox2.SelectedIndex + 1).ToString("00"), 2, 1)
      ' Indexes 12 to 17 each tick one label instead. No selection (-1) or a higher index matches
      ' no case, so all these labels are left untouched.
      Case 12
480:    Label119.Text = "√"
490:
      Case 13
500:    Label131.Text = "√"
510:
      Case 14
520:    Label133.Text = "√"
530:
      Case 15
540:    Label135.Text = "√"
550:
      Case 16
560:    Label137.Text = "√"
570:
      Case 17
580:    Label139.Text = "√"
590:
    End Select
651: If CInt(Val(GetAtslega("atbildigapersona"))) = 0 Then
660:  Label389.Text = "/" & GetAtslega("DirektorsAmats") & " " & GetAtslega("Direktors") & "/" 'direktors
671:
    Else
672:  Label389.Text = "/" & GetAtslega("GramatvedisAmats") & " " & GetAtslega("Gramatvedis") & "/"
674:
    End If
9000: Exit Sub

' The handler returns normally, so the report goes on with whatever labels were filled before the
' failure.
ErrorHandler:
9030: Kluda("arpvn08pvn1i", "DataInitialize", Erl, Err.Number, Err.Source, Err.Description)

9040: Err.Clear()
  End Sub

  ''' <summary>
  ''' Fields "3", "4" and "5" read the columns "DarVeids", "Summa" and "PVN", and the other fields
  ''' read columns of their own name. With 3 rows, calls at counter 0, 1 and 2 return records, and
  ''' the fourth call sees 3 &gt; 2 and sets EOF. An empty grid ends on the first call, since 0 &gt;
  ''' -1.
  ''' </summary>
  Private Sub ar_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10: On Error GoTo ErrorHandler
20:
    ' Static keeps the row position between calls; this is how each call moves on to the next row.
    Static _pageCounter As Integer
30: eArgs.EOF = False
50: If _pageCounter > VatInputForm.IGridPVN1I.Rows.Count - 1 Then
60:   eArgs.EOF = True
70:   Exit Sub
    End If
100:
110: Me.Fields("1").Value = VatInputForm.IGridPVN1I.Cells(_pageCounter, "1").Value
120: Me.Fields("2").Value = VatInputForm.IGridPVN1I.Cells(_pageCounter, "2").Value
130: Me.Fields("3").Value = VatInputForm.IGridPVN1I.Cells(_pageCounter, "DarVeids").Value
140: Me.Fields("4").Value = VatInputForm.IGridPVN1I.Cells(_pageCounter, "Summa").Value
150: Me.Fields("5").Value = VatInputForm.IGridPVN1I.Cells(_pageCounter, "PVN").Value
160: Me.Fields("6").Value = VatInputForm.IGridPVN1I.Cells(_pageCounter, "6").Value
170: Me.Fields("7").Value = VatInputForm.IGridPVN1I.Cells(_pageCounter, "7").Value
180: Me.Fields("8").Value = VatInputForm.IGridPVN1I.Cells(_pageCounter, "8").Value
190: _pageCounter += 1
9000: Exit Sub

' A failing row never reaches the increment. Without EOF set to True here, the report would keep
' asking for that same row.
ErrorHandler:
9030: Kluda("arpvn08pvn1i", "FetchData", Erl, Err.Number, Err.Source, Err.Description)

9040: Err.Clear()
9060: eArgs.EOF = True
  End Sub

  ''' <summary>
  ''' Runs before any record is fetched, so the report is already passed to arSetAinava when data
  ''' arrives.
  ''' </summary>
  Private Sub ar_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
10: On Error GoTo ErrorHandler
100: arSetAinava(Me)
9000: Exit Sub

' Logs through Kluda under "ReportStart" and clears the error, so the report still runs.
ErrorHandler:
9030: Kluda("arpvn08pvn1i", "ReportStart", Erl, Err.Number, Err.Source, Err.Description)

9040: Err.Clear()
  End Sub


End Class
