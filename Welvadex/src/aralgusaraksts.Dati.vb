' Builds a landscape payroll-list report for the list selected in the current row of
' frmalguatskaites.IGrid2. DataInitialize runs a summary query on the shared connection and
' command, fills the heading labels from its single row, and registers thirty-three numbered
' fields. It then reopens the shared reader on the per-employee query. FetchData pulls one
' employee row per call into those fields, and ReportEnd closes and disposes what is still open.
' Each handler relies on the reader and connection the previous one left open, so the order
' matters.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports VistaDB.Provider
Imports VistaDB
Partial Public Class aralgusaraksts
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub aralgasar1_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
10:      On Error GoTo Kluda
20:      PageSettings.Orientation = PageOrientation.Landscape
40:
50:      Dim Teksts As String = "SELECT Algassaraksts.Numurs, AprMenesis, IzmMenesis, SUM(Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi + NeapliekIen - Socnem - IIN - Iempensijuf - Atvilkumi - Avanss) AS Izmaksa "
51:      Teksts += "FROM Alga, Klients, Algassaraksts "
52:      Teksts += " WHERE Alga.KlientsID = Klients.KlientsID "
53:      Teksts += " AND Alga.AlgassarakstsID = Algassaraksts.AlgassarakstsID "
54:      Teksts += " AND Algassaraksts.AlgassarakstsID = @AlgassarakstsID"
55:      Teksts += " GROUP BY Algassaraksts.Numurs, AprMenesis, IzmMenesis"

56:      _connection.Open()
57:      cmd.CommandText = Teksts
         ' Anything left on the shared command is removed first, so exactly one @AlgassarakstsID
         ' is bound here.
         cmd.Parameters.Clear()
         ' The list identifier is read from column 0 of the grid's current row at initialization
         ' time, so the report prints whichever list the user had selected.
         cmd.Parameters.AddWithValue("@AlgassarakstsID", frmalguatskaites.IGrid2.Cells(frmalguatskaites.IGrid2.CurRow.Index, 0).Value)
58:      dread = cmd.ExecuteReader()

59:      If dread.Read() = False Then
60:          MsgBox("Tam algu sarakstam nav neviena ieraksta !" & vbCrLf & "Netiek rādīts algu saraksta izdruka !")
61:          Me.Dispose()
             ' An empty summary result means the list has no pay rows. The report is disposed, and
             ' leaving here keeps the label code from reading a row that does not exist.
             Exit Sub
62:      End If

100:     Label18.Text = "Darba devēja nosaukums: " & GetAtslega("Company")
110:     Label19.Text = "Adrese: " & GetAtslega("Iela") & ", " & GetAtslega("Pilseta") & ", " & GetAtslega("PastsID")
120:     Label21.Text = "Nodokļu maks.reģ.nr. " & GetAtslega("NMR")
130:     Label20.Text = ""
140:     Label27.Text = "Atļauju izmaksāt " & Format(CDec(dread("Izmaksa")), "0.00") & " " & BilancesValuta & " (" & LsTx(Int(CDec(dread("Izmaksa")))) & " " & BilancesValuta & " " & (CDec(dread("Izmaksa")) - Int(CDec(dread("Izmaksa")))) * 100 & " " & CStr(IIf(BilancesValuta = "LVL", "sant.", "centi")) & ")"
150:     Label29.Text = "Vadītājs: _____________(" & GetAtslega("Direktors") & ")"
170:
180:     Label24.Text = "Par periodu: " & CDate(dread("AprMenesis")).Year & ".gada " & Menesi(CDate(dread("AprMenesis")).Month)
190:     Label26.Text = dread("Numurs")
200:     Label3.Text = WelvadexVersija()
         ' These captions carry the currency code from BilancesValuta, the same value used in the
         ' amount-in-words text above.
         Label25.Text = "Pēc šī saraksta izmaksāti _____________ " & BilancesValuta & ", neizmaksāti _______________ " & BilancesValuta & "."
         Label49.Text = "Kopā, " & BilancesValuta
         Label48.Text = "IZMAKSA, " & BilancesValuta

300:     Me.Fields.Add("1")
310:     Me.Fields.Add("2")
320:     Me.Fields.Add("3")
330:     Me.Fields.Add("4")
340:     Me.Fields.Add("5")
350:     Me.Fields.Add("6")
360:     Me.Fields.Add("7")
370:     Me.Fields.Add("8")
380:     Me.Fields.Add("9")
390:     Me.Fields.Add("10")
400:     Me.Fields.Add("11")
401:     Me.Fields.Add("12")
402:     Me.Fields.Add("13")
403:     Me.Fields.Add("14")
404:     Me.Fields.Add("15")
405:     Me.Fields.Add("16")
406:     Me.Fields.Add("17")
407:     Me.Fields.Add("18")
408:     Me.Fields.Add("19")
409:     Me.Fields.Add("20")
410:     Me.Fields.Add("21")
411:     Me.Fields.Add("22")
412:     Me.Fields.Add("23")
413:     Me.Fields.Add("24")
414:     Me.Fields.Add("25")
415:     Me.Fields.Add("26")
416:     Me.Fields.Add("27")
417:     Me.Fields.Add("28")
418:     Me.Fields.Add("29")
419:     Me.Fields.Add("30")
420:     Me.Fields.Add("31")
421:     Me.Fields.Add("32")
422:     Me.Fields.Add("33")
423:     If CDate(dread("AprMenesis")).Year >= 2018 Then
424:         Label14.Text = ""
425:         Me.Field30.Text = ""
426:         Me.Field30.DataField = ""
427:         Me.DataBox61.Text = ""
428:         Me.DataBox61.DataField = ""
429:     End If

1425:    dread.Close()
1430:    Teksts = "SELECT *, Vards + ' ' + Uzvards AS Darbinieks, Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi + NeapliekIen AS Bruto, "
1440:    Teksts += " Socnem + IIN + Iempensijuf + Atvilkumi + Avanss AS Ietur, "
1450:    Teksts += " Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi + NeapliekIen - Socnem - IIN - Iempensijuf - Atvilkumi - Avanss AS Izmaksa, "
1460:    Teksts += " IIF(Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi - Socnem - Neapliekmin - Neapliekinval - Neapliekapg - Neapliekpolrep - Neaplieknacpretkd - Neapliekiempensijuf - Attaisnotieizdev > 0, Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi - Socnem - Neapliekmin - Neapliekinval - Neapliekapg - Neapliekpolrep - Neaplieknacpretkd - Neapliekiempensijuf - Attaisnotieizdev, 0) AS PirmsIIN "
1470:    Teksts += " FROM Alga, Klients "
1480:    Teksts += " WHERE Alga.KlientsID = Klients.KlientsID AND AlgassarakstsID = @AlgassarakstsID"
1490:    Teksts += " ORDER BY AlgaID "

1550:    cmd.CommandText = Teksts
1560:    dread = cmd.ExecuteReader()
9000: Exit Sub
' The numeric labels are what Erl() returns, so they identify in the log where initialization
' stopped, and renumbering them changes what is logged.
Kluda:
9030: Kluda(Me.Name, "ActiveReport_DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
    End Sub


    ''' <summary>
    ''' Called once per detail row. When the reader has no further rows it reports EOF; otherwise it
    ''' copies the current row into fields 1 to 33, mostly as Decimal.
    ''' </summary>
    Private Sub aralgasar1_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
10:     On Error GoTo Kluda
20:     Static _initState As Integer = 1
30:     eArgs.EOF = False
50:     If dread.Read() = False Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If
        ' Fields 2 to 33 are emptied first so that, if a conversion fails midway, the remaining
        ' fields print blank rather than the previous employee's values.
        For i As Integer = 2 To 33
            Me.Fields(CStr(i)).Value = Nothing
        Next
100:    Me.Fields("1").Value = _initState
        ' The Static counter supplies the running row number in field 1. It belongs to the report
        ' instance, so a new report starts again from 1.
        _initState += 1
110:    Me.Fields("2").Value = CStr(dread("Darbinieks"))
120:    Me.Fields("3").Value = CStr(dread("NMR"))
130:    Me.Fields("4").Value = CDec(dread("Faktdiena"))
140:    Me.Fields("5").Value = CDec(dread("Plandiena"))
150:    Me.Fields("6").Value = CDec(dread("Faktstunda"))
160:    Me.Fields("7").Value = CDec(dread("Faktalgasdiena"))
170:    Me.Fields("8").Value = CDec(dread("Faktalgasstunda"))
180:    Me.Fields("9").Value = CDec(dread("Piemaksa"))
190:    Me.Fields("10").Value = CDec(dread("Slimiba"))
200:    Me.Fields("11").Value = CDec(dread("Atvalin"))
210:    Me.Fields("12").Value = CDec(dread("PiemaksaVirsSt"))
220:    Me.Fields("13").Value = CDec(dread("PiemaksaNakts"))
230:    Me.Fields("14").Value = CDec(dread("Iempensijuf"))
240:    Me.Fields("15").Value = CDec(dread("Citiienakumi"))
250:    Me.Fields("16").Value = CDec(dread("Neapliekien"))
260:    Me.Fields("17").Value = CDec(dread("Bruto"))
270:    Me.Fields("18").Value = CDec(dread("Socnem"))
280:    Me.Fields("19").Value = CDec(dread("Socdev"))
290:    Me.Fields("20").Value = CDec(dread("Neapliekmin"))
300:    Me.Fields("21").Value = CDec(dread("Neapliekapg"))
310:    Me.Fields("22").Value = CDec(dread("Neapliekpolrep"))
320:    Me.Fields("23").Value = CDec(dread("Neaplieknacpretkd"))
330:    Me.Fields("24").Value = CDec(dread("Neapliekinval"))
340:    Me.Fields("25").Value = CDec(dread("Attaisnotieizdev"))
350:    Me.Fields("26").Value = CDec(dread("Neapliekiempensijuf"))
360:    Me.Fields("27").Value = CDec(dread("PirmsIIN"))
370:    Me.Fields("28").Value = CDec(dread("IIN"))
380:    Me.Fields("29").Value = CDec(dread("Iempensijuf"))
390:    Me.Fields("30").Value = CDec(dread("Atvilkumi"))
400:    Me.Fields("31").Value = CDec(dread("Avanss"))
410:    Me.Fields("32").Value = CDec(dread("Ietur"))
420:    Me.Fields("33").Value = CDec(dread("Izmaksa"))
9000: Exit Sub
' The error is logged and cleared while EOF stays False, so the report moves on and keeps whatever
' fields were already set for this row; with no open reader the report ends.
Kluda:
9030: Kluda(Me.Name, "aralgasar1_FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040: Err.Clear()
      If dread Is Nothing OrElse dread.IsClosed Then eArgs.EOF = True
    End Sub

    ''' <summary>
    ''' Runs after the last row and releases the reader, connection and command that DataInitialize
    ''' opened and FetchData consumed.
    ''' </summary>
    Private Sub aralgasar1_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' Guarded because the reader may never have been assigned if initialization stopped before
        ' ExecuteReader.
        If dread IsNot Nothing Then dread.Close()
        ' The reader is closed first so the connection is no longer held by an open reader when it
        ' closes.
        _connection.Close()
        cmd.Dispose()
        _connection.Dispose()
    End Sub

End Class
