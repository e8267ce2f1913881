' Builds a landscape ActiveReports section report whose rows come from the grid on frmsaimnd
' rather than from a data source. DataInitialize runs first: it fills the header labels, registers
' the fields, and appends licence numbers read from registry settings. FetchData is then called
' repeatedly and copies one grid row into those fields per call, using the shared counter intRow1.
' Each handler sends errors to Kluda together with Erl, which is why statements carry line
' numbers.
Partial Public Class arsaimnd2_2018

    Private Sub arsaimnd2_2018_DataInitialize(sender As Object, e As System.EventArgs) Handles Me.DataInitialize

10:     On Error GoTo Err_
20:     Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape

50:     Label3.Text = WelvadexVersija()

80:     If CDate(frmsaimnd.DateTimePicker1.Value) >= #1/1/2018# Then
81:         Label17.Text = "1.pielikums" & Environment.NewLine & "MK 2007.gada 20.marta " & Environment.NewLine & _
    "noteikumiem Nr.188" & Environment.NewLine & _
    "(Pielikums MK 24.07.2018. noteikumu Nr. 435 redakcijā)"
83:
        End If

90:     Label34.Text = "Izdevumi, " & CStr(IIf(BilancesValuta = "LVL", "Ls", "euro"))
91:     Label27.Text = "Ieņēmumi, " & CStr(IIf(BilancesValuta = "LVL", "Ls", "euro"))

100:    Me.Fields.Add("1")
110:    Me.Fields.Add("2")
120:    Me.Fields.Add("3")
130:    Me.Fields.Add("4")
140:    Me.Fields.Add("5")
150:    Me.Fields.Add("6")
160:    Me.Fields.Add("7")
170:    Me.Fields.Add("8")
180:    Me.Fields.Add("9")
190:    Me.Fields.Add("10")
200:    Me.Fields.Add("11")
210:    Me.Fields.Add("12")
220:    Me.Fields.Add("13")
230:    Me.Fields.Add("14")
240:    Me.Fields.Add("15")
250:    Me.Fields.Add("16")
260:    Me.Fields.Add("17")
270:    Me.Fields.Add("18")
280:    Me.Fields.Add("19")
281:    Me.Fields.Add("191")
290:    Me.Fields.Add("20")
291:    Me.Fields.Add("201")
300:    Me.Fields.Add("21")
301:    Me.Fields.Add("211")
310:    Me.Fields.Add("22")
320:    Me.Fields.Add("23")
330:    Me.Fields.Add("24")
        ' Both licence values are read from registry settings and shown after the version text in
        ' Label3.
        Dim intLicence As Integer
        Dim intLicence2 As Integer

        intLicence = GetSetting("Quarevel", "Welvadex", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "1", "")
        intLicence2 = GetSetting("Quarevel", "Welvadex", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "2", "")
750:    Label3.Text = WelvadexVersija() & ";lic.nr." & intLicence & "-" & intLicence2

8080:   Exit Sub
' If an error occurs before the field list is complete, the remaining fields are never added.
Err_:
9020:   Kluda("arsaimnd2_2018", "DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9030:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Row cursor for FetchData. It starts at 0 with the report instance, and only FetchData
    ''' advances it.
    ''' </summary>
    Dim intRow1 As Integer

    ''' <summary>
    ''' Each call fills the fields from grid row intRow1 and sets EOF once the cursor passes the
    ''' last row. With 3 rows, calls at 0, 1 and 2 deliver data, and the fourth call sees 3 &gt; 2
    ''' and ends the report. Field "n" takes column "n-1", and the extra fields 191, 201 and 211
    ''' take columns 181, 191 and 201. Those six values are converted to strings. The cursor
    ''' advances only after all fields are assigned, so an error leaves it unchanged.
    ''' </summary>
    Private Sub arsaimnd2_2018_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo Err_

20:
30:     eArgs.EOF = False

40:     If intRow1 > frmsaimnd.IGrid1.Rows.Count - 1 Then
50:         eArgs.EOF = True
60:         Exit Sub
        End If

100:    Me.Fields("1").Value = frmsaimnd.IGrid1.Cells(intRow1, "0").Value
110:    Me.Fields("2").Value = frmsaimnd.IGrid1.Cells(intRow1, "1").Value
120:    Me.Fields("3").Value = frmsaimnd.IGrid1.Cells(intRow1, "2").Value
130:    Me.Fields("4").Value = frmsaimnd.IGrid1.Cells(intRow1, "3").Value
140:    Me.Fields("5").Value = frmsaimnd.IGrid1.Cells(intRow1, "4").Value
150:    Me.Fields("6").Value = frmsaimnd.IGrid1.Cells(intRow1, "5").Value
160:    Me.Fields("7").Value = frmsaimnd.IGrid1.Cells(intRow1, "6").Value
170:    Me.Fields("8").Value = frmsaimnd.IGrid1.Cells(intRow1, "7").Value
180:    Me.Fields("9").Value = frmsaimnd.IGrid1.Cells(intRow1, "8").Value
190:    Me.Fields("10").Value = frmsaimnd.IGrid1.Cells(intRow1, "9").Value
200:    Me.Fields("11").Value = frmsaimnd.IGrid1.Cells(intRow1, "10").Value
210:    Me.Fields("12").Value = frmsaimnd.IGrid1.Cells(intRow1, "11").Value
220:    Me.Fields("13").Value = frmsaimnd.IGrid1.Cells(intRow1, "12").Value
230:    Me.Fields("14").Value = frmsaimnd.IGrid1.Cells(intRow1, "13").Value
240:    Me.Fields("15").Value = frmsaimnd.IGrid1.Cells(intRow1, "14").Value
250:    Me.Fields("16").Value = frmsaimnd.IGrid1.Cells(intRow1, "15").Value
260:    Me.Fields("17").Value = frmsaimnd.IGrid1.Cells(intRow1, "16").Value
270:    Me.Fields("18").Value = frmsaimnd.IGrid1.Cells(intRow1, "17").Value
271:    Me.Fields("19").Value = Convert.ToString(frmsaimnd.IGrid1.Cells(intRow1, "18").Value)
272:    Me.Fields("191").Value = Convert.ToString(frmsaimnd.IGrid1.Cells(intRow1, "181").Value)
273:    Me.Fields("20").Value = Convert.ToString(frmsaimnd.IGrid1.Cells(intRow1, "19").Value)
274:    Me.Fields("201").Value = Convert.ToString(frmsaimnd.IGrid1.Cells(intRow1, "191").Value)
275:    Me.Fields("21").Value = Convert.ToString(frmsaimnd.IGrid1.Cells(intRow1, "20").Value)
276:    Me.Fields("211").Value = Convert.ToString(frmsaimnd.IGrid1.Cells(intRow1, "201").Value)

310:    Me.Fields("22").Value = frmsaimnd.IGrid1.Cells(intRow1, "21").Value
320:    Me.Fields("23").Value = frmsaimnd.IGrid1.Cells(intRow1, "22").Value
330:    Me.Fields("24").Value = frmsaimnd.IGrid1.Cells(intRow1, "23").Value

340:    intRow1 = intRow1 + 1

8080:   Exit Sub
' The handler leaves EOF at False, as set at the start of the call.
Err_:
9020:   Kluda("arsaimnd2_2018", "FetchData", Erl, Err.Number, Err.Source, Err.Description)
9030:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Runs when the report starts, before any data is fetched, and passes the whole report to
    ''' arSetAinava.
    ''' </summary>
    Private Sub ar_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
10:     On Error GoTo Err_

100:    arSetAinava(Me)

9000:   Exit Sub
' The method name for the log comes from reflection instead of a literal.
Err_:
9030:   Kluda("arsaimnd2_2018", System.Reflection.MethodBase.GetCurrentMethod().Name, Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()

    End Sub
End Class
