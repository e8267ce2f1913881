' Fills an ActiveReports section report on fixed assets from a VistaDB database, using unbound
' data. DataInitialize sets the page and header labels, registers the report fields, counts the
' rows that the selection form's filter matches, sizes parallel arrays to that count and fills
' them from an ordered query, computing running totals per item. FetchData then runs once per
' report row, copying one slot of each array into the fields and signalling end of data once every
' filled slot has been delivered. The arrays are the only link between the two handlers, so
' DataInitialize must finish before the first fetch. Both handlers log errors through Kluda with
' the line label where the error occurred.
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Engine
Imports VistaDB.Provider

Partial Public Class arpl3
    Inherits GrapeCity.ActiveReports.SectionReport


    ''' <summary>
    ''' Both queries use the same join and the same filter string from
    ''' frmplatskaites.Atlasebezdatuma, so the count sizes the arrays for the rows read afterwards.
    ''' Rows are stored from index 1 and index 0 stays empty, because FetchData starts at 1. The
    ''' second query also derives PLfinnolietgadi as 100 divided by PLfinnoliet and
    ''' PLfinnolietmenesi as that value times 12, returning 0 when the rate is 0. For example, a
    ''' rate of 20 gives 5 and 60.
    ''' </summary>
    Private Sub arpl2_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
        ' Running totals for the current PLsarakstsID. calc adds only incoming amounts, calc1 also
        ' subtracts code 10 amounts, and calc2 also subtracts code 11 amounts. They reach the
        ' report as PLsum5, PLsum7 and PLsum9.
        Dim calc, calc1, calc2 As Decimal
10:     On Error GoTo ERRORS
20:     Dim sSQL As String

21:     Using cnn0 As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
22:         Using cmd0 As New VistaDBCommand("", cnn0)
23:             Dim rsu0 As VistaDBDataReader
                Dim I, K As Integer

60:             Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
61:             Label13.Text = GetAtslega("Company")
62:             Label12.Text = "Reģistrācijas numurs: " & GetAtslega("NMR")
63:             Label14.Text = "Adrese:" & GetAtslega("Iela") & ", " & GetAtslega("pilseta") & ", " & GetAtslega("pastsid")
64:             Label8.Text = "Atlases nosacījumi: " & "periods no " & Format(frmplatskaites.DateTimePicker1.Value, "dd.MM.yyyy") & " līdz " & Format(frmplatskaites.DateTimePicker2.Value, "dd.MM.yyyy") & "; " & "PL grupa: " & frmplatskaites.Combo1.Text & "; " & "atrašanās vieta: " & frmplatskaites.Combo2.Text & "; " & "atbildīgais darbinieks: " & frmplatskaites.Combo3.Text & "; " & "pamatlīdzeklis: " & frmplatskaites.Combo4.Text
65:             Label4.Text = WelvadexVersija()

100:            Me.Fields.Add("PLsum1")
110:            Me.Fields.Add("PLsum2")
120:            Me.Fields.Add("PLsum3")
130:            Me.Fields.Add("Plsum4")
140:            Me.Fields.Add("Plsum5")
150:            Me.Fields.Add("PLsum6")
160:            Me.Fields.Add("PLsum7")
170:            Me.Fields.Add("PLsum8")
180:            Me.Fields.Add("PLsum9")

190:            Me.Fields.Add("PLsarakstsID")
200:            Me.Fields.Add("PLdatidatums")
210:            Me.Fields.Add("PLpiezime")

220:            Me.Fields.Add("PLgrupakods")
230:            Me.Fields.Add("PLinvnr")
240:            Me.Fields.Add("PLkartnr")
250:            Me.Fields.Add("PLnosaukums")
260:            Me.Fields.Add("PLstrukturvieniba")
270:            Me.Fields.Add("PLsakdatums")
280:            Me.Fields.Add("PLfinnolietgadi")
290:            Me.Fields.Add("PLfinnolietmenesi")
300:            Me.Fields.Add("PLfinnoliet")
310:            Me.Fields.Add("PLnodnoliet")
320:            Me.Fields.Add("PLpiezime")

400:            '2. noskaidrojam piekritīgo ierakstu skaitu
410:            Dim skaitsLimit As Integer

500:            sSQL = "SELECT count(*) "
509:            sSQL += " FROM Klients, PLsaraksts, PLgrupa, PLdati "
510:            sSQL += " WHERE PLstrukturvienibaID = KlientsID "
511:            sSQL += " AND PLdati.PLsarakstsID = PLsaraksts.PLsarakstsID "
520:            sSQL += " AND PLsaraksts.PLgrupaID = PLgrupa.PLgrupaID "
530:            sSQL += frmplatskaites.Atlasebezdatuma


549:            cnn0.Open()
550:            cmd0.CommandText = sSQL
560:            skaitsLimit = cmd0.ExecuteScalar

562:            ReDim PLsarakstsID(skaitsLimit)

563:            ReDim PLgrupakods(skaitsLimit)
564:            ReDim PLgrupanosaukums(skaitsLimit)

565:            ReDim PLinvnr(skaitsLimit)
566:            ReDim CardNumbers(skaitsLimit)
567:            ReDim ItemNames(skaitsLimit)
568:            ReDim PLsakdatums(skaitsLimit)
569:            ReDim PLsakdokuments(skaitsLimit)
570:            ReDim PLfinnoliet(skaitsLimit)
571:            ReDim PLnodnoliet(skaitsLimit)
572:            ReDim Pldatidatums(skaitsLimit)

580:            ReDim PLstrukturvieniba(skaitsLimit)
581:            ReDim PLfinnolietgadi(skaitsLimit)

583:            ReDim PLfinnolietmenesi(skaitsLimit)
137:            ReDim Pldatidatums(skaitsLimit)
138:            ReDim PLpiezime(skaitsLimit)

590:            ReDim PLsum1(skaitsLimit)
600:            ReDim PLsum2(skaitsLimit)
610:            ReDim PLsum3(skaitsLimit)
620:            ReDim PLsum4(skaitsLimit)
630:            ReDim PLsum5(skaitsLimit)
640:            ReDim PLsum6(skaitsLimit)
650:            ReDim PLsum7(skaitsLimit)
660:            ReDim PLsum8(skaitsLimit)
670:            ReDim PLsum9(skaitsLimit)

1000:           sSQL = "SELECT *, "
1001:           sSQL += " Vards + Uzvards AS PLstrukturvieniba, "
1002:           sSQL += " CASE PLfinnoliet WHEN 0 THEN 0 ELSE 100 / PLfinnoliet END AS PLfinnolietgadi, "
1003:           sSQL += " CASE PLfinnoliet WHEN 0 THEN  0 ELSE 100 / PLfinnoliet * 12 END  AS PLfinnolietmenesi, "
1004:           sSQL += " CASE PLdatikods WHEN 1 THEN PLsumplus WHEN 3 THEN PLsumplus ELSE 0 END AS PLsum1 "
1009:           sSQL += " FROM Klients, PLsaraksts, PLgrupa, PLdati "
1010:           sSQL += " WHERE PLstrukturvienibaID = KlientsID "
1011:           sSQL += " AND PLdati.PLsarakstsID = PLsaraksts.PLsarakstsID "
1020:           sSQL += " AND PLsaraksts.PLgrupaID = PLgrupa.PLgrupaID "
1030:           sSQL += frmplatskaites.Atlasebezdatuma
1040:           sSQL += " Order BY PLinvnr, PLsaraksts.PLsarakstsID, PLdatidatums"

1990:           I = 1
1999:           K = -1
2000:           cmd0.CommandText = sSQL
2010:           rsu0 = cmd0.ExecuteReader
2020:           Do While rsu0.Read
2030:               If K <> CInt(rsu0.Item("PLsarakstsID")) Then
2040:                   calc = 0
2050:                   calc1 = 0
2060:                   calc2 = 0
2070:                   K = rsu0.Item("PLsarakstsID")
2080:               End If
2090:               PLsarakstsID(I) = rsu0.Item("PLsarakstsID")

2100:               PLgrupakods(I) = rsu0.Item("PLgrupakods")
2110:               PLgrupanosaukums(I) = rsu0.Item("PLgrupanosaukums")

2120:               PLinvnr(I) = rsu0.Item("PLinvnr")
2130:               CardNumbers(I) = rsu0.Item("PLkartnr")
2140:               ItemNames(I) = rsu0.Item("PLnosaukums")
2150:               PLsakdatums(I) = rsu0.Item("PLsakdatums")
2160:               PLsakdokuments(I) = rsu0.Item("PLsakdokuments")

2180:               PLfinnoliet(I) = rsu0.Item("PLfinnoliet")
2190:               PLnodnoliet(I) = rsu0.Item("PLnodnoliet")
2200:               PLstrukturvieniba(I) = CStr(rsu0.Item("Vards")) & " " & CStr(rsu0.Item("Uzvards"))

2201:               PLfinnolietgadi(I) = rsu0.Item("PLfinnolietgadi")

2203:               PLfinnolietmenesi(I) = rsu0.Item("PLfinnolietmenesi")
2204:               Pldatidatums(I) = rsu0.Item("PLdatidatums")
2205:               PLpiezime(I) = rsu0.Item("PLpiezime")

2322:               Select Case CInt(rsu0.Item("PLdatikods"))
                        ' Code 0, and any code not listed, fills no sum column, but the row still
                        ' receives the current totals below. Codes 1 and 3 both go to PLsum1. Code
                        ' 4 is split by sign, so +50 goes to PLsum3 and -50 to PLsum4, and either
                        ' changes all three totals. Code 5 replaces the note with the amount and
                        ' changes no total. As an example, rows with code 1 of 1000, code 10 of
                        ' 200 and code 11 of 300 give totals of (1000,1000,1000), then
                        ' (1000,800,1000), then (1000,800,700).
                        Case 0

2330:                   Case 1
2332:                       PLsum1(I) = rsu0.Item("PLsumplus")
2333:                       calc += CDec(rsu0.Item("PLsumplus"))
2334:                       calc1 += CDec(rsu0.Item("PLsumplus"))
2335:                       calc2 += CDec(rsu0.Item("PLsumplus"))

2340:                   Case 2
2341:                       PLsum2(I) = rsu0.Item("PLsumplus")
2342:                       calc += CDec(rsu0.Item("PLsumplus"))
2343:                       calc1 += CDec(rsu0.Item("PLsumplus"))
2344:                       calc2 += CDec(rsu0.Item("PLsumplus"))

2350:                   Case 3

2351:                       PLsum1(I) = rsu0.Item("PLsumplus")
2352:                       calc += CDec(rsu0.Item("PLsumplus"))
2353:                       calc1 += CDec(rsu0.Item("PLsumplus"))
2354:                       calc2 += CDec(rsu0.Item("PLsumplus"))

2360:                   Case 4

2361:                       If CDec(rsu0.Item("PLsumplus")) >= 0 Then
2362:                           PLsum3(I) = rsu0.Item("PLsumplus")
2363:                       Else
2364:                           PLsum4(I) = rsu0.Item("PLsumplus")
2365:                       End If
2366:                       calc += CDec(rsu0.Item("PLsumplus"))
2367:                       calc1 += CDec(rsu0.Item("PLsumplus"))
2368:                       calc2 += CDec(rsu0.Item("PLsumplus"))

2369:                   Case 5
2370:                       PLpiezime(I) = "Likvidācijas vērtība: " & CDec(rsu0.Item("PLsumplus")).ToString("0.00")
2371:                   Case 10
2372:                       PLsum6(I) = rsu0.Item("PLsumminus")
2373:                       calc1 -= CDec(rsu0.Item("PLsumminus"))

2380:                   Case 11
2381:                       PLsum8(I) = rsu0.Item("PLsumminus")
2382:                       calc2 -= CDec(rsu0.Item("PLsumminus"))
                    End Select
2436:               PLsum5(I) = calc
2437:               PLsum7(I) = calc1
2438:               PLsum9(I) = calc2
                    ' Each row read takes exactly one slot, so slot numbers match the reader's row
                    ' order starting at 1.
                    I = I + 1

4000:           Loop
8000:           rsu0.Close()
8010:       End Using
8020:   End Using

9000:   Exit Sub
' Line labels let Erl report where the error occurred. After logging, no rows are left for the
' report to fetch.
ERRORS:
9030:   Kluda(Name, "arpl2_DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
        ' With an upper bound of 0, FetchData's first check compares 1 with 1 + 0 and ends the
        ' data at once.
        ReDim PLsarakstsID(0)

    End Sub
    ''' <summary>
    ''' The report calls this once per detail row and keeps calling until EOF is set. Each call
    ''' copies the slot at Revision from every array into the fields registered in DataInitialize,
    ''' then moves to the next slot.
    ''' </summary>
    Private Sub arpl2_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo ERRORS
20:
30:     eArgs.EOF = False
        ' Revision is Static, so it keeps the next slot to deliver between calls on this report
        ' instance. This handler never resets it.
        Static Revision As Integer
        ' Revision is 0 only before the first call and then rises by one per delivered row. For
        ' example, with 3 rows stored the upper bound is 3: the calls deliver slots 1, 2 and 3,
        ' and the fourth call, with Revision at 4, sets EOF.
        If Revision = 0 Then
            Revision = 1
        End If
50:     If Revision = 1 + UBound(PLsarakstsID) Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If


99:     Me.Fields("PLsarakstsID").Value = PLsarakstsID(Revision)

100:    Me.Fields("PLgrupakods").Value = PLgrupakods(Revision)

110:    Me.Fields("PLinvnr").Value = PLinvnr(Revision)
120:    Me.Fields("PLkartnr").Value = CardNumbers(Revision)
130:    Me.Fields("PLnosaukums").Value = ItemNames(Revision)
131:    Me.Fields("PLstrukturvieniba").Value = PLstrukturvieniba(Revision)

132:    Me.Fields("PLsakdatums").Value = PLsakdatums(Revision)
133:    Me.Fields("PLfinnolietgadi").Value = PLfinnolietgadi(Revision)
134:    Me.Fields("PLfinnolietmenesi").Value = PLfinnolietmenesi(Revision)
135:    Me.Fields("PLfinnoliet").Value = PLfinnoliet(Revision)
136:    Me.Fields("PLnodnoliet").Value = PLnodnoliet(Revision)

137:    Me.Fields("PLdatidatums").Value = Pldatidatums(Revision)
138:    Me.Fields("PLpiezime").Value = PLpiezime(Revision)

140:    Me.Fields("PLsum1").Value = PLsum1(Revision)
150:    Me.Fields("PLsum1").Value = PLsum1(Revision)
160:    Me.Fields("Plsum2").Value = PLsum2(Revision)
170:    Me.Fields("Plsum3").Value = PLsum3(Revision)
180:    Me.Fields("PLsum4").Value = PLsum4(Revision)
190:    Me.Fields("Plsum5").Value = PLsum5(Revision)
200:    Me.Fields("PLsum6").Value = PLsum6(Revision)
210:    Me.Fields("PLsum7").Value = PLsum7(Revision)
220:    Me.Fields("Plsum8").Value = PLsum8(Revision)
230:    Me.Fields("PLsum9").Value = PLsum9(Revision)

240:    Revision = Revision + 1

9000:   Exit Sub
' A failure while copying a slot happens before Revision is advanced. Logging it and setting EOF
' ends the report instead of letting it ask for the same slot again.
ERRORS:
9030:   Kluda(Name, "arpl2_FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   eArgs.EOF = True
        Exit Sub

    End Sub

End Class
