' Builds a printable payroll list report for the payroll list selected in a grid, using one shared
' connection, command and reader. DataInitialize first runs a grouped summary query to check that
' the list has rows and to read its calculation month for the header. It then fills the header
' labels, registers fields "1" to "35", and swaps the reader for a per-employee detail query.
' FetchData pulls one detail row per call into the fields. ReportEnd closes and disposes the
' shared objects.
Imports VistaDB.Provider

Public Class aralgusaraksts1
    ''' <summary>
    ''' Opened in DataInitialize and kept open across every FetchData call, then closed only in
    ''' ReportEnd.
    ''' </summary>
    Dim cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
    ''' <summary>
    ''' Created with empty text; the text is set before each of the two ExecuteReader calls.
    ''' </summary>
    Dim cmd As New VistaDBCommand("", cnn)
    ''' <summary>
    ''' First holds the summary reader, then the detail reader that FetchData walks row by row.
    ''' </summary>
    Dim dread As VistaDBDataReader

    ''' <summary>
    ''' The detail query derives Izmaksa as Bruto minus Ietur, and the Iempensijuf term cancels
    ''' within it. PirmsIIN is clamped at zero by IIF. For example, if the income terms sum to 500
    ''' and the allowances plus Socnem sum to 600, PirmsIIN is 0, not -100.
    ''' </summary>
    Private Sub aralgasar1_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Dim s1 As String
10:     On Error GoTo Me_DataInitialize_Error

20:     Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait

40:
50:     s1 = "SELECT Algassaraksts.Numurs, AprMenesis, IzmMenesis, SUM(Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi + NeapliekIen - Socnem - IIN - Iempensijuf - Atvilkumi - Avanss) AS Izmaksa "
51:     s1 = s1 & "FROM Alga, Klients, Algassaraksts "
52:     s1 = s1 & " WHERE Alga.KlientsID = Klients.KlientsID "
53:     s1 = s1 & " AND Alga.AlgassarakstsID = Algassaraksts.AlgassarakstsID "
54:     s1 = s1 & " AND Algassaraksts.AlgassarakstsID = @AlgassarakstsID"
        ' The parameter is added once and stays on the shared command, so the detail query reuses
        ' the same list ID. Its value is column 0 of the current row of IGrid2 on
        ' frmalguatskaites.
        cmd.Parameters.AddWithValue("@AlgassarakstsID", frmalguatskaites.IGrid2.Cells(frmalguatskaites.IGrid2.CurRow.Index, 0).Value)
55:     s1 = s1 & " GROUP BY Algassaraksts.Numurs, AprMenesis, IzmMenesis"

56:     cnn.Open()
57:     cmd.CommandText = s1
58:     dread = cmd.ExecuteReader

59:     If dread.Read() = False Then
60:         MsgBox("Tam algu sarakstam nav neviena ieraksta !" & vbCrLf & "Netiek rādīts algu saraksta izdruka !")
61:         Me.Dispose()
            ' The summary query uses inner joins and GROUP BY, so a list with no Alga rows returns
            ' no row at all. In that case the report is disposed here. Otherwise the header takes
            ' its year and month from this first row's AprMenesis.
            Exit Sub
62:
        End If

        'Uzņēmums,
100:    Label16.Text = GetAtslega("Company")

        'adrese
110:    Label20.Text = GetAtslega("Iela") & ", " & GetAtslega("Pilseta") & ", " & GetAtslega("PastsID")

        'nodokļa maks.kods
120:    Label17.Text = GetAtslega("NMR")

        'Algu aprēķins par gadu un mēnesi
180:    Label22.Text = "Algu aprēķins par " & CStr(CDate(dread("AprMenesis")).Year) & ".gada " & Menesi(CDate(dread("AprMenesis")).Month)

200:    Label3.Text = WelvadexVersija()

        Label40.Text = "IZMAKSA, " & BilancesValuta & ":"
300:    Me.Fields.Add("1")
310:    Me.Fields.Add("2")
320:    Me.Fields.Add("3")
330:    Me.Fields.Add("4")
340:    Me.Fields.Add("5")
350:    Me.Fields.Add("6")
360:    Me.Fields.Add("7")
370:    Me.Fields.Add("8")
380:    Me.Fields.Add("9")
390:    Me.Fields.Add("10")
400:    Me.Fields.Add("11")
401:    Me.Fields.Add("12")
402:    Me.Fields.Add("13")
403:    Me.Fields.Add("14")
404:    Me.Fields.Add("15")
405:    Me.Fields.Add("16")
406:    Me.Fields.Add("17")
407:    Me.Fields.Add("18")
408:    Me.Fields.Add("19")
409:    Me.Fields.Add("20")
410:    Me.Fields.Add("21")
411:    Me.Fields.Add("22")
412:    Me.Fields.Add("23")
413:    Me.Fields.Add("24")
414:    Me.Fields.Add("25")
415:    Me.Fields.Add("26")
416:    Me.Fields.Add("27")
417:    Me.Fields.Add("28")
418:    Me.Fields.Add("29")
419:    Me.Fields.Add("30")
420:    Me.Fields.Add("31")
421:    Me.Fields.Add("32")
422:    Me.Fields.Add("33")
423:    Me.Fields.Add("34")
424:    Me.Fields.Add("35")

425:    dread.Close()

430:    s1 = "SELECT *, Vards + ' ' + Uzvards AS Darbinieks, Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi + NeapliekIen AS Bruto, "
440:    s1 = s1 & " Socnem + IIN + Iempensijuf + Atvilkumi + Avanss AS Ietur, "
450:    s1 = s1 & " Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi + NeapliekIen - Socnem - IIN - Iempensijuf - Atvilkumi - Avanss AS Izmaksa, "
460:    s1 = s1 & " IIF(Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi - Socnem - Neapliekmin - Neapliekinval - Neapliekapg - Neapliekpolrep - Neaplieknacpretkd - Neapliekiempensijuf - Attaisnotieizdev > 0, Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi - Socnem - Neapliekmin - Neapliekinval - Neapliekapg - Neapliekpolrep - Neaplieknacpretkd - Neapliekiempensijuf - Attaisnotieizdev, 0) AS PirmsIIN "
470:    s1 = s1 & "FROM Alga, Klients "
480:    s1 = s1 & "WHERE Alga.KlientsID = Klients.KlientsID AND AlgassarakstsID = @AlgassarakstsID"
490:    s1 = s1 & " ORDER BY AlgaID "

550:    cmd.CommandText = s1
560:    dread = cmd.ExecuteReader


9000:   Exit Sub

' Logs through Kluda with Erl, so the numbered line that failed is reported.
Me_DataInitialize_Error:
9030:   Kluda(MyClass.Name, "ActiveReport_DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' ActiveReports calls this handler repeatedly, and each call advances the reader by one row.
    ''' Field 2 gets the name, field 3 gets NMR, fields 4 to 33 get amounts and fields 34 to 35 get
    ''' rates. Field "1" is registered but never set here.
    ''' </summary>
    Private Sub aralgasar1_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
10:     On Error GoTo Me_FetchData_Error

30:     eArgs.EOF = False

50:     If dread.Read = False Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If
        ' Clearing runs before any assignment, so a failure partway through cannot carry values
        ' over from the previous employee.
        For i As Integer = 2 To 35
            Fields(CStr(i)).Value = Nothing
        Next

110:    Fields("2").Value = CStr(dread("Darbinieks"))
120:    Fields("3").Value = CStr(dread("NMR"))
130:    Fields("4").Value = CDec(dread("Faktdiena"))
140:    Fields("5").Value = CDec(dread("Plandiena"))
150:    Fields("6").Value = CDec(dread("Faktstunda"))
160:    Fields("7").Value = CDec(dread("Faktalgasdiena"))
170:    Fields("8").Value = CDec(dread("Faktalgasstunda"))
180:    Fields("9").Value = CDec(dread("Piemaksa"))
190:    Fields("10").Value = CDec(dread("Slimiba"))
200:    Fields("11").Value = CDec(dread("Atvalin"))
210:    Fields("12").Value = CDec(dread("PiemaksaVirsSt"))
220:    Fields("13").Value = CDec(dread("PiemaksaNakts"))
230:    Fields("14").Value = CDec(dread("Iempensijuf"))
240:    Fields("15").Value = CDec(dread("Citiienakumi"))
250:    Fields("16").Value = CDec(dread("Neapliekien"))
260:    Fields("17").Value = CDec(dread("Bruto"))
270:    Fields("18").Value = CDec(dread("Socnem"))
280:    Fields("19").Value = CDec(dread("Socdev"))
290:    Fields("20").Value = CDec(dread("Neapliekmin"))
300:    Fields("21").Value = CDec(dread("Neapliekapg"))
310:    Fields("22").Value = CDec(dread("Neapliekpolrep"))
320:    Fields("23").Value = CDec(dread("Neaplieknacpretkd"))
330:    Fields("24").Value = CDec(dread("Neapliekinval"))
340:    Fields("25").Value = CDec(dread("Attaisnotieizdev"))
350:    Fields("26").Value = CDec(dread("Neapliekiempensijuf"))
360:    Fields("27").Value = CDec(dread("PirmsIIN"))
370:    Fields("28").Value = CDec(dread("IIN"))
380:    Fields("29").Value = CDec(dread("Iempensijuf"))
390:    Fields("30").Value = CDec(dread("Atvilkumi"))
400:    Fields("31").Value = CDec(dread("Avanss"))
410:    Fields("32").Value = CDec(dread("Ietur"))
420:    Fields("33").Value = CDec(dread("Izmaksa"))

430:    Fields("34").Value = CDec(dread("Socnemlikme"))
440:    Fields("35").Value = CDec(dread("Socdevlikme"))


9000:   Exit Sub

' The error is logged and cleared. EOF stays False, so the row is still printed, with the fields
' it did not reach left empty; with no open reader the report ends.
Me_FetchData_Error:
9030:   Kluda(MyClass.Name, "aralgasar1_FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
        ' If DataInitialize failed after the summary reader was closed but before the detail
        ' reader opened, dread is closed. If it failed before any reader existed, dread is
        ' Nothing.
        If dread Is Nothing OrElse dread.IsClosed Then eArgs.EOF = True

    End Sub

    Private Sub aralgasar1_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd

        ' The check is needed because a failed DataInitialize can leave no reader. The reader is
        ' closed before the connection it reads from.
        If dread IsNot Nothing Then dread.Close()
        cnn.Close()
        cmd.Dispose()
        cnn.Dispose()

    End Sub

End Class
