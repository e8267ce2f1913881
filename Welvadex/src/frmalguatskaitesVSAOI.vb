Partial Friend Class frmalguatskaitesVSAOI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all eight grids for the month picked in DateTimePicker1, with one query per grid.
    ''' Text1 gets the day of IzmMenesis from the first payroll row returned for that month, or
    ''' stays blank if there is none. ComboBox1 index 1 takes hours from payroll, index 2 takes them
    ''' from timesheets, and any other index leaves Stundas empty in grids 1 to 6. The numbered
    ''' labels matter because the error handler reports Erl, so keep them when editing.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
10:     On Error GoTo ErrorHandler
30:     Dim SqlString As String
31:     Dim igrid As Integer
        ' This is SQL text, not a date. It is a subquery returning KlientsID values that have a
        ' row with AprMenesis in the chosen month, and it is placed inside IN or NOT IN. It does
        ' not depend on igrid.
        Dim aprDatums As String

        ' Maps NMR to summed timesheet hours. The grids are matched on their "PK" cell, which
        ' holds NMR. If no entry exists, Item returns Nothing, so that employee's Stundas cell
        ' ends up empty. Grids 7 and 8 are not looked up and keep 0.
        Dim stundasHT As Hashtable
32:     stundasHT = New Hashtable

40:     System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
50:     IGrid1.Rows.Clear()
60:     IGrid2.Rows.Clear()
70:     IGrid3.Rows.Clear()
80:     IGrid4.Rows.Clear()
81:     IGrid5.Rows.Clear()
82:     IGrid6.Rows.Clear()

84:     IGrid7.Rows.Clear()
85:     IGrid8.Rows.Clear()

121:    Using cnn4 As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
122:        Using cmd4 As New VistaDB.Provider.VistaDBCommand("", cnn4)

130:            cnn4.Open()


300:            SqlString = "SELECT TOP 1 * FROM Alga, Algassaraksts WHERE Alga.AlgassarakstsID = Algassaraksts.AlgassarakstsID AND "
310:            SqlString = SqlString & " YEAR(IzmMenesis) = " & DateTimePicker1.Value.Year & " AND "
311:            SqlString = SqlString & " MONTH(IzmMenesis) = " & DateTimePicker1.Value.Month

320:            cmd4.CommandText = SqlString
321:            Dim ar1 As VistaDB.Provider.VistaDBDataReader = cmd4.ExecuteReader
330:            If ar1.Read = True Then
340:                Text1.Text = CDate(ar1.Item("IzmMenesis")).Day
350:            Else
360:                Text1.Text = ""
370:            End If
380:            ar1.Close()

1100:           For igrid = 1 To 8

1470:               aprDatums = "SELECT Alga.KlientsID FROM Alga, Algassaraksts "
1480:               aprDatums = aprDatums + " WHERE Alga.AlgassarakstsID = Algassaraksts.AlgassarakstsID "
1490:               aprDatums = aprDatums & " AND YEAR(AprMenesis) = " & DateTimePicker1.Value.Year & " "
1491:               aprDatums = aprDatums & " AND MONTH(AprMenesis) = " & DateTimePicker1.Value.Month

1500:               SqlString = "SELECT Klients.KlientsID AS ID, Vards, Uzvards, NMR, "
1510:               SqlString = SqlString & " SUM(IIF(MONTH(AprMenesis) = " & DateTimePicker1.Value.Month & " AND YEAR(AprMenesis) = " & DateTimePicker1.Value.Year & ", Faktalgasdiena + Faktalgasstunda + Piemaksa + PiemaksaNakts + PiemaksaVirsSt + Atvalin + Slimiba + Iempensijuf + Citiienakumi - Neapliekiempensijuf, 0)) AS Bruto, "
1515:               SqlString = SqlString & " SUM(IIF(MONTH(AprMenesis) = " & DateTimePicker1.Value.Month & " AND YEAR(AprMenesis) = " & DateTimePicker1.Value.Year & ", " & Replace(Val(GetAtslega("riskanodeva")) * 0.01, ",", ".") & ", 0)) AS RN, "
1520:               SqlString = SqlString & " SUM(IIF(MONTH(AprMenesis) = " & DateTimePicker1.Value.Month & " AND YEAR(AprMenesis) = " & DateTimePicker1.Value.Year & ", Socnem + Socdev, 0)) AS Soc, "
1521:               SqlString = SqlString & " SUM(IIF(MONTH(AprMenesis) = " & DateTimePicker1.Value.Month & " AND YEAR(AprMenesis) = " & DateTimePicker1.Value.Year & ", (Faktdiena * 8) + Faktstunda, 0)) AS Stundas, "
1530:               SqlString = SqlString & " SUM(IIF(MONTH(AprMenesis) = " & DateTimePicker1.Value.Month & " AND YEAR(AprMenesis) = " & DateTimePicker1.Value.Year & ", IIN, 0)) AS IIN"

1540:               SqlString = SqlString & " FROM Alga, Klients, Algassaraksts"
1550:               SqlString = SqlString & " WHERE Alga.KlientsID = Klients.KlientsID AND Alga.AlgassarakstsID = Algassaraksts.AlgassarakstsID "
1560:               SqlString = SqlString & " AND ((YEAR(AprMenesis) = " & DateTimePicker1.Value.Year
1561:               SqlString = SqlString & " AND MONTH(AprMenesis) = " & DateTimePicker1.Value.Month & ")"
1570:               SqlString = SqlString & " OR   (YEAR(IzmMenesis) = " & DateTimePicker1.Value.Year & " "
1571:               SqlString = SqlString & " AND MONTH(IzmMenesis) = " & DateTimePicker1.Value.Month & "))"
1581:               Select Case igrid
                        ' Select Case matches by value, so Case 4 coming first changes nothing.
                        ' Grid 4 has no rate filter and keeps only employees with no AprMenesis
                        ' row in the month, who pass the outer WHERE through IzmMenesis alone.
                        ' Every SUM(IIF(...)) tests AprMenesis, so their Bruto, RN, Soc, Stundas
                        ' and IIN all come out 0. The other grids need a rate match, so an
                        ' employee whose rates fit no list appears nowhere. Rates 24.54, 25.50 and
                        ' 24.91 with Socnemlikme = 0 match both grid 6's sum list and grid 8, and
                        ' the Socnemlikme <> 0.00 test in case 6 sends them to grid 8 only.
                        Case 4
1582:                       SqlString = SqlString & " AND Alga.KlientsID NOT IN (" & aprDatums & ") "
1583:                   Case 1 'cekurs 1
1584:                       SqlString = SqlString & " AND (Socdevlikme + Socnemlikme) IN (33.09, 35.09, 34.09) "
1585:                       SqlString = SqlString & " AND Alga.KlientsID IN (" & aprDatums & ") "
1586:                   Case 2 'cekurs 2
1587:                       SqlString = SqlString & " AND (Socdevlikme + Socnemlikme) IN (30.32, 30.55, 30.41, 30.14, 30.61, 30.68, 28.41, 31.78, 32.82, 32.55, 31.48, 31.07, 31.08, 31.57, 32.64, 31.70) "
1588:                       SqlString = SqlString & " AND Alga.KlientsID IN (" & aprDatums & ") "
1589:                   Case 3 'cekurs 3
1590:                       SqlString = SqlString & " AND (Socdevlikme + Socnemlikme)  IN (27.01, 27.09, 27.38, 27.59, 28.26, 28.30, 25.94, 29.36, 30.30, 30.13, 29.12, 28.70, 28.75, 29.73, 30.87, 30.02) "
1591:                       SqlString = SqlString & " AND Alga.KlientsID IN (" & aprDatums & ") "
1592:                   Case 5
1593:                       SqlString = SqlString & " AND (Socdevlikme + Socnemlikme)  IN (31.45, 30.00, 29.63, 29.05, 28.74, 29.57, 28.80) "
1594:                       SqlString = SqlString & " AND Alga.KlientsID IN (" & aprDatums & ") "
1595:                   Case 6
1596:                       SqlString = SqlString & " AND (Socdevlikme + Socnemlikme)  IN (26.60, 25.16, 24.39, 23.86, 24.54, 25.50, 24.91) and Socnemlikme <> 0.00 "
1597:                       SqlString = SqlString & " AND Alga.KlientsID IN (" & aprDatums & ") "
1598:                   Case 7
1599:                       SqlString = SqlString & " AND Socdevlikme IN (26.84, 27.73, 27.20) AND Socnemlikme = 0.00 "
1600:                       SqlString = SqlString & " AND Alga.KlientsID IN (" & aprDatums & ") "
1601:                   Case 8
1602:                       SqlString = SqlString & " AND Socdevlikme IN (24.54, 25.50, 24.91) AND Socnemlikme = 0.00 "
1603:                       SqlString = SqlString & " AND Alga.KlientsID IN (" & aprDatums & ") "
1604:               End Select

1605:               SqlString = SqlString & " GROUP BY Klients.KlientsID, Uzvards, Vards, NMR ORDER BY Uzvards"

1620:               cmd4.CommandText = SqlString

1630:               Dim ar As VistaDB.Provider.VistaDBDataReader = cmd4.ExecuteReader

1640:               While ar.Read

1641:                   If igrid = 1 Then

1649:                       IGrid1.Rows.Add()
1650:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "PK").Value = CStr(ar.Item("NMR"))
1660:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "VU").Value = CStr(ar.Item("Vards")) & " " & CStr(ar.Item("Uzvards"))
1670:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "2").Value = CDec(ar.Item("Bruto"))
1680:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "3").Value = CDec(ar.Item("Soc"))
1690:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "4").Value = 0D
1700:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "5").Value = 0D
1710:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "6").Value = CDec(ar.Item("IIN"))
1720:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "7").Value = CDec(ar.Item("RN"))
1730:                       IGrid1.Cells(IGrid1.Rows.Count - 1, "OivDatums").Value = ""
1731:                       If ComboBox1.SelectedIndex = 1 Then IGrid1.Cells(IGrid1.Rows.Count - 1, "Stundas").Value = Apalot(ar.Item("Stundas"))
1740:                   ElseIf igrid = 2 Then
1750:                       IGrid2.Rows.Add()
1760:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "PK").Value = CStr(ar.Item("NMR"))
1770:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "VU").Value = CStr(ar.Item("Vards")) & " " & CStr(ar.Item("Uzvards"))
1780:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "2").Value = CDec(ar.Item("Bruto"))
1790:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "3").Value = CDec(ar.Item("Soc"))
1800:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "4").Value = 0D
1810:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "5").Value = 0D
1820:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "6").Value = CDec(ar.Item("IIN"))
1830:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "7").Value = CDec(ar.Item("RN"))
1840:                       IGrid2.Cells(IGrid2.Rows.Count - 1, "OivDatums").Value = ""
1841:                       If ComboBox1.SelectedIndex = 1 Then IGrid2.Cells(IGrid2.Rows.Count - 1, "Stundas").Value = Apalot(ar.Item("Stundas"))
1850:                   ElseIf igrid = 3 Then
1860:                       IGrid3.Rows.Add()
1870:                       IGrid3.Cells(IGrid3.Rows.Count - 1, "PK").Value = CStr(ar.Item("NMR"))
1880:                       IGrid3.Cells(IGrid3.Rows.Count - 1, "VU").Value = CStr(ar.Item("Vards")) & " " & CStr(ar.Item("Uzvards"))
1890:                       IGrid3.Cells(IGrid3.Rows.Count - 1, "2").Value = CDec(ar.Item("Bruto"))
1900:                       IGrid3.Cells(IGrid3.Rows.Count - 1, "3").Value = CDec(ar.Item("Soc"))
1910:                       IGrid3.Cells(IGrid3.Rows.Count - 1, "4").Value = 0D
1920:                       IGrid3.Cells(IGrid3.Rows.Count - 1, "5").Value = 0D
1930:                       IGrid3.Cells(IGrid3.Rows.Count - 1, "6").Value = CDec(ar.Item("IIN"))
1940:                       IGrid3.Cells(IGrid3.Rows.Count - 1, "7").Value = CDec(ar.Item("RN"))
1950:                       IGrid3.Cells(IGrid3.Rows.Count - 1, "OivDatums").Value = ""
1951:                       If ComboBox1.SelectedIndex = 1 Then IGrid3.Cells(IGrid3.Rows.Count - 1, "Stundas").Value = Apalot(ar.Item("Stundas"))
1960:                   ElseIf igrid = 4 Then
1970:                       IGrid4.Rows.Add()
1980:                       IGrid4.Cells(IGrid4.Rows.Count - 1, "PK").Value = CStr(ar.Item("NMR"))
1990:                       IGrid4.Cells(IGrid4.Rows.Count - 1, "VU").Value = CStr(ar.Item("Vards")) & " " & CStr(ar.Item("Uzvards"))
                        ' Grid 4 holds two kinds of row: "I" from this loop and "V" from the
                        ' December 2020 block. A "V" employee has a December 2020 AprMenesis row,
                        ' so the same person never gets both letters.
                        IGrid4.Cells(IGrid4.Rows.Count - 1, "DarbaVeids").Value = "I"
2000:                       IGrid4.Cells(IGrid4.Rows.Count - 1, "2").Value = CDec(ar.Item("Bruto"))
2010:                       IGrid4.Cells(IGrid4.Rows.Count - 1, "3").Value = CDec(ar.Item("Soc"))
2020:                       IGrid4.Cells(IGrid4.Rows.Count - 1, "4").Value = 0D
2030:                       IGrid4.Cells(IGrid4.Rows.Count - 1, "5").Value = 0D
2040:                       IGrid4.Cells(IGrid4.Rows.Count - 1, "6").Value = CDec(ar.Item("IIN"))
2050:                       IGrid4.Cells(IGrid4.Rows.Count - 1, "7").Value = CDec(ar.Item("RN"))
2060:                       IGrid4.Cells(IGrid4.Rows.Count - 1, "OivDatums").Value = ""
2061:                       If ComboBox1.SelectedIndex = 1 Then IGrid4.Cells(IGrid4.Rows.Count - 1, "Stundas").Value = Apalot(ar.Item("Stundas"))
2160:                   ElseIf igrid = 5 Then
2170:                       IGrid5.Rows.Add()
2180:                       IGrid5.Cells(IGrid5.Rows.Count - 1, "PK").Value = CStr(ar.Item("NMR"))
2190:                       IGrid5.Cells(IGrid5.Rows.Count - 1, "VU").Value = CStr(ar.Item("Vards")) & " " & CStr(ar.Item("Uzvards"))
2200:                       IGrid5.Cells(IGrid5.Rows.Count - 1, "2").Value = CDec(ar.Item("Bruto"))
2210:                       IGrid5.Cells(IGrid5.Rows.Count - 1, "3").Value = CDec(ar.Item("Soc"))
2220:                       IGrid5.Cells(IGrid5.Rows.Count - 1, "4").Value = 0D
2230:                       IGrid5.Cells(IGrid5.Rows.Count - 1, "5").Value = 0D
2240:                       IGrid5.Cells(IGrid5.Rows.Count - 1, "6").Value = CDec(ar.Item("IIN"))
2250:                       IGrid5.Cells(IGrid5.Rows.Count - 1, "7").Value = CDec(ar.Item("RN"))
2260:                       IGrid5.Cells(IGrid5.Rows.Count - 1, "OivDatums").Value = ""
2261:                       If ComboBox1.SelectedIndex = 1 Then IGrid5.Cells(IGrid5.Rows.Count - 1, "Stundas").Value = Apalot(ar.Item("Stundas"))
2262:                   ElseIf igrid = 6 Then
2270:                       IGrid6.Rows.Add()
2280:                       IGrid6.Cells(IGrid6.Rows.Count - 1, "PK").Value = CStr(ar.Item("NMR"))
2290:                       IGrid6.Cells(IGrid6.Rows.Count - 1, "VU").Value = CStr(ar.Item("Vards")) & " " & CStr(ar.Item("Uzvards"))
2300:                       IGrid6.Cells(IGrid6.Rows.Count - 1, "2").Value = CDec(ar.Item("Bruto"))
2310:                       IGrid6.Cells(IGrid6.Rows.Count - 1, "3").Value = CDec(ar.Item("Soc"))
2320:                       IGrid6.Cells(IGrid6.Rows.Count - 1, "4").Value = 0D
2330:                       IGrid6.Cells(IGrid6.Rows.Count - 1, "5").Value = 0D
2340:                       IGrid6.Cells(IGrid6.Rows.Count - 1, "6").Value = CDec(ar.Item("IIN"))
2350:                       IGrid6.Cells(IGrid6.Rows.Count - 1, "7").Value = CDec(ar.Item("RN"))
2360:                       IGrid6.Cells(IGrid6.Rows.Count - 1, "OivDatums").Value = ""
2361:                       If ComboBox1.SelectedIndex = 1 Then IGrid6.Cells(IGrid6.Rows.Count - 1, "Stundas").Value = Apalot(ar.Item("Stundas"))
2362:                   ElseIf igrid = 7 Then
2363:                       IGrid7.Rows.Add()
2364:                       IGrid7.Cells(IGrid7.Rows.Count - 1, "PK").Value = CStr(ar.Item("NMR"))
2365:                       IGrid7.Cells(IGrid7.Rows.Count - 1, "VU").Value = CStr(ar.Item("Vards")) & " " & CStr(ar.Item("Uzvards"))
2366:                       IGrid7.Cells(IGrid7.Rows.Count - 1, "2").Value = CDec(ar.Item("Bruto"))
2367:                       IGrid7.Cells(IGrid7.Rows.Count - 1, "3").Value = CDec(ar.Item("Soc"))
2368:                       IGrid7.Cells(IGrid7.Rows.Count - 1, "4").Value = 0D
2369:                       IGrid7.Cells(IGrid7.Rows.Count - 1, "5").Value = 0D
2370:                       IGrid7.Cells(IGrid7.Rows.Count - 1, "6").Value = CDec(ar.Item("IIN"))
2371:                       IGrid7.Cells(IGrid7.Rows.Count - 1, "7").Value = CDec(ar.Item("RN"))
2372:                       IGrid7.Cells(IGrid7.Rows.Count - 1, "OivDatums").Value = ""
2373:                       IGrid7.Cells(IGrid7.Rows.Count - 1, "Stundas").Value = 0D
2374:                   ElseIf igrid = 8 Then
2375:                       IGrid8.Rows.Add()
2376:                       IGrid8.Cells(IGrid8.Rows.Count - 1, "PK").Value = CStr(ar.Item("NMR"))
2377:                       IGrid8.Cells(IGrid8.Rows.Count - 1, "VU").Value = CStr(ar.Item("Vards")) & " " & CStr(ar.Item("Uzvards"))
2378:                       IGrid8.Cells(IGrid8.Rows.Count - 1, "2").Value = CDec(ar.Item("Bruto"))
2379:                       IGrid8.Cells(IGrid8.Rows.Count - 1, "3").Value = CDec(ar.Item("Soc"))
2380:                       IGrid8.Cells(IGrid8.Rows.Count - 1, "4").Value = 0D
2381:                       IGrid8.Cells(IGrid8.Rows.Count - 1, "5").Value = 0D
2382:                       IGrid8.Cells(IGrid8.Rows.Count - 1, "6").Value = CDec(ar.Item("IIN"))
2383:                       IGrid8.Cells(IGrid8.Rows.Count - 1, "7").Value = CDec(ar.Item("RN"))
2384:                       IGrid8.Cells(IGrid8.Rows.Count - 1, "OivDatums").Value = ""
2385:                       IGrid8.Cells(IGrid8.Rows.Count - 1, "Stundas").Value = 0D
2388:                   Else
2389:                       MessageBox.Show("Nav citu igrid!", WelvadexVersija(), MessageBoxButtons.OK, MessageBoxIcon.Error)
2390:                   End If
2410:               End While
2420:               ar.Close()
2430:           Next igrid


2460:           If ComboBox1.SelectedIndex = 2 Then

2470:               SqlString = "SELECT Nmr, SUM( "
                ' Day cells are text. Only values that ISNUMERIC accepts are added, and marks or
                ' blanks count as 0. For example, D1 = '8', D2 = '8', D3 = 'A' gives 16.
                SqlString = SqlString & "CASE WHEN ISNUMERIC(D1)>0 THEN CAST(D1 AS FLOAT) ELSE 0 END + "
                ' Each day sits in its own CASE, so a non-numeric cell sets only that day to 0,
                ' and the CAST never sees text that ISNUMERIC rejected. The concatenation relies
                ' on every term but the last ending with "+". A missing "+" runs two CASE
                ' expressions together, and a "+" left after the last term leaves the sum without
                ' an operand.
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D2)>0 THEN CAST(D2 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D3)>0 THEN CAST(D3 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D4)>0 THEN CAST(D4 AS FLOAT) ELSE 0 END + "
                ' The inner additions total one timesheet row across its day columns, and the
                ' outer SUM then adds those row totals for every row with the same Nmr. For
                ' example, two rows for one Nmr whose days total 40 and 8 give Stundas = 48.
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D5)>0 THEN CAST(D5 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D6)>0 THEN CAST(D6 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D7)>0 THEN CAST(D7 AS FLOAT) ELSE 0 END + "
                ' CAST AS FLOAT keeps fractional entries, so a cell that parses as 7.5 adds 7.5
                ' rather than a whole number. The total reaches the grid through CDec when
                ' stundasHT is filled and is never passed through Apalot, unlike the payroll hours
                ' used for ComboBox1 index 1.
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D8)>0 THEN CAST(D8 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D9)>0 THEN CAST(D9 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D10)>0 THEN CAST(D10 AS FLOAT) ELSE 0 END + "
                ' Every CASE yields a number, so neither a row total nor its SUM can be NULL. This
                ' is what lets CDec read Stundas from the reader without a DBNull check.
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D11)>0 THEN CAST(D11 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D12)>0 THEN CAST(D12 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D13)>0 THEN CAST(D13 AS FLOAT) ELSE 0 END + "
                ' The timesheet query and the lookups run only for index 2. With index 1, the
                ' Stundas cells keep the payroll figures written in the grid loop, and stundasHT
                ' stays empty.
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D14)>0 THEN CAST(D14 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D15)>0 THEN CAST(D15 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D16)>0 THEN CAST(D16 AS FLOAT) ELSE 0 END + "
                ' This query has to run after the loop over all eight grids, because the hours are
                ' written by scanning rows already present in grids 1 to 6. Run before that loop,
                ' it would fill stundasHT while the grids were still empty, and no cell would
                ' receive hours.
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D17)>0 THEN CAST(D17 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D18)>0 THEN CAST(D18 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D19)>0 THEN CAST(D19 AS FLOAT) ELSE 0 END + "
                ' A lookup succeeds only when the Nmr text from this query equals the PK text
                ' exactly. Hashtable compares string keys case-sensitively by default, and neither
                ' side is trimmed, so any difference in case or spacing leaves that Stundas cell
                ' empty.
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D20)>0 THEN CAST(D20 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D21)>0 THEN CAST(D21 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D22)>0 THEN CAST(D22 AS FLOAT) ELSE 0 END + "
                ' No rate, grid or payroll filter is applied here, so stundasHT can also hold
                ' employees who appear in no grid. Their entries are loaded and never looked up.
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D23)>0 THEN CAST(D23 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D24)>0 THEN CAST(D24 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D25)>0 THEN CAST(D25 AS FLOAT) ELSE 0 END + "
                ' The lookup goes by PK alone, so an employee who sits in more than one rate grid
                ' shows the same full timesheet total in each of them. The hours are not split
                ' between grids.
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D26)>0 THEN CAST(D26 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D27)>0 THEN CAST(D27 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D28)>0 THEN CAST(D28 AS FLOAT) ELSE 0 END + "
                ' If a timesheet group has a NULL Nmr, CStr raises an error while stundasHT is
                ' being filled. Control then passes to ErrorHandler with every grid already filled
                ' but no hours written.
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D29)>0 THEN CAST(D29 AS FLOAT) ELSE 0 END + "
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D30)>0 THEN CAST(D30 AS FLOAT) ELSE 0 END + "
                ' All 31 columns are added for every month. Days past the month end add to the
                ' total only if they hold a number.
                SqlString = SqlString & " CASE WHEN ISNUMERIC(D31)>0 THEN CAST(D31 AS FLOAT) ELSE 0 END "
                ' This closes the SUM( opened at the start of the statement. The alias Stundas is
                ' the name the reader asks for when stundasHT is filled, so the two must change
                ' together.
                SqlString = SqlString & ") AS Stundas  "
                SqlString = SqlString & "FROM Darbatabele  "
                ' Both joins are inner joins. A timesheet row with no matching Klients row, or no
                ' matching Darbatabelessaraksts row, is dropped and adds no hours.
                SqlString = SqlString & "INNER JOIN Klients ON  Darbatabele.KlientsID=Klients.KlientsID  INNER JOIN Darbatabelessaraksts ON Darbatabelessaraksts.DarbatabelessarakstsID=DarbaTabele.DarbatabelessarakstsID  "
                ' Only timesheet rows with Numurs = 0 are counted.
                SqlString = SqlString & "WHERE DarbaTabele.Numurs=0  "
                ' Unlike the payroll query, only AprMenesis decides the month here. IzmMenesis
                ' plays no part.
                SqlString = SqlString & "AND YEAR(AprMenesis) = " & DateTimePicker1.Value.Year
                ' Year and month are pasted in as plain integers, so no date format or locale is
                ' involved. For March 2021 the filter reads YEAR(AprMenesis) = 2021 AND
                ' Month(AprMenesis) = 3, and the trailing space keeps GROUP BY apart from the
                ' number.
                SqlString = SqlString & " AND Month(AprMenesis) = " & DateTimePicker1.Value.Month & " "
                ' Grouping by Nmr makes each key unique, which the Hashtable.Add below relies on,
                ' because Add raises an error on a duplicate key. Several timesheet rows for the
                ' same Nmr are added into one total.
                SqlString = SqlString & "GROUP BY  Nmr"

2480:               cmd4.CommandText = SqlString

2490:               Dim ar As VistaDB.Provider.VistaDBDataReader = cmd4.ExecuteReader

2500:               While ar.Read
2510:                   stundasHT.Add(CStr(ar.Item("Nmr")), CDec(ar.Item("Stundas")))
2520:               End While
2530:               ar.Close()


2600:               For igrid = 0 To (IGrid1.Rows.Count - 1)
2610:                   IGrid1.Cells(igrid, "Stundas").Value = stundasHT.Item(CStr(IGrid1.Cells(igrid, "PK").Value))
2620:               Next

2630:               For igrid = 0 To (IGrid2.Rows.Count - 1)
2640:                   IGrid2.Cells(igrid, "Stundas").Value = stundasHT.Item(CStr(IGrid2.Cells(igrid, "PK").Value))
2650:               Next

2660:               For igrid = 0 To (IGrid3.Rows.Count - 1)
2670:                   IGrid3.Cells(igrid, "Stundas").Value = stundasHT.Item(CStr(IGrid3.Cells(igrid, "PK").Value))
2680:               Next

2690:               For igrid = 0 To (IGrid4.Rows.Count - 1)
2700:                   IGrid4.Cells(igrid, "Stundas").Value = stundasHT.Item(CStr(IGrid4.Cells(igrid, "PK").Value))
2710:               Next
2720:               For igrid = 0 To (IGrid5.Rows.Count - 1)
2730:                   IGrid5.Cells(igrid, "Stundas").Value = stundasHT.Item(CStr(IGrid5.Cells(igrid, "PK").Value))
2740:               Next
2750:               For igrid = 0 To (IGrid6.Rows.Count - 1)
2760:                   IGrid6.Cells(igrid, "Stundas").Value = stundasHT.Item(CStr(IGrid6.Cells(igrid, "PK").Value))
2770:               Next
2780:           End If

            'prieks decembra datumiem atgriezto nodokli
            If DateTimePicker1.Value.Year = 2020 And DateTimePicker1.Value.Month = 12 Then
4500:               SqlString = "SELECT Klients.KlientsID AS ID, Vards, Uzvards, NMR, SUM(IIN) AS IIN"
4540:               SqlString = SqlString & " FROM Alga, Klients, Algassaraksts"
4550:               SqlString = SqlString & " WHERE Alga.KlientsID = Klients.KlientsID AND Alga.AlgassarakstsID = Algassaraksts.AlgassarakstsID "
4560:               SqlString = SqlString & " AND YEAR(AprMenesis) = " & DateTimePicker1.Value.Year & " "
4561:               SqlString = SqlString & " AND MONTH(AprMenesis) = " & DateTimePicker1.Value.Month & " "
4570:               SqlString = SqlString & " AND YEAR(IzmMenesis) = 2021 "
4571:               SqlString = SqlString & " AND MONTH(IzmMenesis) = 1 "

4610:               SqlString = SqlString & " GROUP BY Klients.KlientsID, Uzvards, Vards, NMR ORDER BY Uzvards"

                ' Picks up tax on December 2020 pay with IzmMenesis in January 2021. Only IIN is
                ' summed. The main query already includes those rows in the employee's rate grid
                ' IIN, because it filters on AprMenesis alone.
                cmd4.CommandText = SqlString

                ' Inside this If, the picker values are always 2020 and 12, so the query fixes
                ' both months. Its rows are appended after the "I" rows already in grid 4. Each
                ' query sorts by Uzvards on its own, so the "V" rows form a separate alphabetical
                ' block below the "I" rows instead of merging with them. The AutoHeight call on
                ' grid 4 comes after this block, so these rows are sized as well.
                Dim ar As VistaDB.Provider.VistaDBDataReader = cmd4.ExecuteReader

                ' This block runs after the timesheet hours have been filled in. These rows
                ' therefore keep Stundas at 0 whatever ComboBox1 shows.
                While ar.Read
4970:                   IGrid4.Rows.Add()
4980:                   IGrid4.Cells(IGrid4.Rows.Count - 1, "PK").Value = CStr(ar.Item("NMR"))
4990:                   IGrid4.Cells(IGrid4.Rows.Count - 1, "VU").Value = CStr(ar.Item("Vards")) & " " & CStr(ar.Item("Uzvards"))
                    ' Every amount except IIN is set to 0, so these rows add only tax to the grid
                    ' 4 totals.
                    IGrid4.Cells(IGrid4.Rows.Count - 1, "DarbaVeids").Value = "V"
5000:                   IGrid4.Cells(IGrid4.Rows.Count - 1, "2").Value = 0D
5010:                   IGrid4.Cells(IGrid4.Rows.Count - 1, "3").Value = 0D
5020:                   IGrid4.Cells(IGrid4.Rows.Count - 1, "4").Value = 0D
5030:                   IGrid4.Cells(IGrid4.Rows.Count - 1, "5").Value = 0D
5040:                   IGrid4.Cells(IGrid4.Rows.Count - 1, "6").Value = CDec(ar.Item("IIN"))
5050:                   IGrid4.Cells(IGrid4.Rows.Count - 1, "7").Value = 0D
5060:                   IGrid4.Cells(IGrid4.Rows.Count - 1, "OivDatums").Value = ""
5061:                   IGrid4.Cells(IGrid4.Rows.Count - 1, "Stundas").Value = 0D
                End While
                ' Every reader is closed before cmd4 runs its next query.
                ar.Close()
            End If
2790:       End Using
2791:   End Using

2800:   IGrid1.Rows.AutoHeight()
2810:   IGrid2.Rows.AutoHeight()
2820:   IGrid3.Rows.AutoHeight()
2830:   IGrid4.Rows.AutoHeight()
2840:   IGrid5.Rows.AutoHeight()
2850:   IGrid6.Rows.AutoHeight()
8000:   System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
9000:   Exit Sub
' The normal path's cursor reset is skipped on error, so it is repeated here. Kluda receives Erl,
' the last numbered label passed. Rows added to the grids before the failure stay in place.
ErrorHandler:
9020:   System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
9030:   Kluda(Name, "Sub Command1_Click", Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Sub
End Class
