Imports VistaDB.Provider
Imports GrapeCity.ActiveReports

Partial Public Class arpl2
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Counts the matching rows first to size the arrays, then reads the same join, filter and
    ''' order. Both queries must keep the same WHERE clause, or the count and the rows read will not
    ''' match.
    ''' </summary>
    Private Sub arpl2_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo Err_Renamed

20:     Dim SQL As String
21:     Dim cnnDB As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
22:     Dim cmd As New VistaDBCommand("", cnnDB)
23:
60:     PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape

61:     Label13.Text = GetAtslega("Company")
62:     Label12.Text = "Reģistrācijas numurs: " & GetAtslega("NMR")
63:     Label14.Text = "Adrese:" & GetAtslega("Iela") & ", " & GetAtslega("pilseta") & ", " & GetAtslega("pastsid")
64:     Label8.Text = "Atlases nosacījumi: periods no " & Format(frmplatskaites.DateTimePicker1.Value, "dd.MM.yyyy") & " līdz " & Format(frmplatskaites.DateTimePicker2.Value, "dd.MM.yyyy") & "; PL grupa: " & frmplatskaites.Combo1.Text & "; atrašanās vieta: " & frmplatskaites.Combo2.Text & "; atbildīgais darbinieks: " & frmplatskaites.Combo3.Text & "; pamatlīdzeklis: " & frmplatskaites.Combo4.Text

65:     Label4.Text = WelvadexVersija()


100:    Fields.Add("PLsum1")
110:    Fields.Add("PLsum2")
120:    Fields.Add("PLsum3")
130:    Fields.Add("PLsum4")
140:    Fields.Add("PLsum5")
150:    Fields.Add("PLsum6")
160:    Fields.Add("PLsum7")
170:    Fields.Add("PLsum8")
180:    Fields.Add("PLsum9")

190:    Fields.Add("PLsarakstsID")
200:    Fields.Add("PLdatidatums")
210:    Fields.Add("PLpiezime")
220:    Fields.Add("PLgrupakods")
230:    Fields.Add("PLinvnr")
240:    Fields.Add("PLkartnr")
250:    Fields.Add("PLnosaukums")
260:    Fields.Add("PLstrukturvieniba")
270:    Fields.Add("PLsakdatums")
280:    Fields.Add("PLfinnolietgadi")
290:    Fields.Add("PLfinnolietmenesi")
300:    Fields.Add("PLfinnoliet")
310:    Fields.Add("PLnodnoliet")
320:    Fields.Add("PLpiezime")

400:    Dim PLsarakstsIDGaidamais As Integer
410:    Dim PLfinnolietVisu As Decimal
        ' Running totals for the current asset. They reset when PLsarakstsID changes, so the ORDER
        ' BY (PLinvnr, PLsarakstsID, PLdatidatums) must keep each asset's rows together and in
        ' date order.
        Dim PLsum7a As Decimal
        ' PLsum7a tracks the financial side and PLsum9a the tax side. Both add PLsumplus of codes
        ' 1 to 4 and differ only in what they subtract: PLsum7a takes away PLsumminus of code 10
        ' and PLsum9a takes away PLsumminus of code 11. PLfinnolietVisu adds codes 1 to 4 and
        ' subtracts nothing. All three are copied into PLsum5, PLsum7 and PLsum9 on every row, so
        ' each row shows the totals up to and including itself. For example, code 1 with 1000,
        ' then code 10 with 150, then code 11 with 200 gives 1000, 850 and 800 on the last row.
        Dim PLsum9a As Decimal
        ' Holds the row count first, then serves as the write index. Reader row N goes into slot
        ' N, starting at 1.
        Dim skaits As Integer
        ' The reader is declared at procedure level, before either query runs, so the error
        ' handler can reach it. It stays Nothing until ExecuteReader returns. That is why the
        ' handler checks it before closing: an error in the count query, in any ReDim or in
        ' ExecuteReader itself leaves no reader to close.
        Dim cn As VistaDBDataReader

500:    SQL = "SELECT count(*) "
509:    SQL = SQL & " FROM Klients, PLsaraksts, PLgrupa, PLdati "
510:    SQL = SQL & " WHERE PLstrukturvienibaID = KlientsID "
511:    SQL = SQL & " AND PLdati.PLsarakstsID = PLsaraksts.PLsarakstsID "
520:    SQL = SQL & " AND PLsaraksts.PLgrupaID = PLgrupa.PLgrupaID "
530:    SQL = SQL & frmplatskaites.Atlasebezdatuma()

549:    cnnDB.Open()
550:    cmd.CommandText = SQL

560:    skaits = CInt(cmd.ExecuteScalar)

562:    ReDim PLsarakstsID(skaits)
563:    ReDim PLgrupakods(skaits)
564:    ReDim PLgrupanosaukums(skaits)
565:    ReDim PLinvnr(skaits)
566:    ReDim CardNumbers(skaits)
567:    ReDim AssetNames(skaits)
568:    ReDim PLsakdatums(skaits)
569:    ReDim PLsakdokuments(skaits)
570:    ReDim PLfinnoliet(skaits)
571:    ReDim PLnodnoliet(skaits)
572:    ReDim PLdatidatums(skaits)
580:    ReDim PLstrukturvieniba(skaits)
581:    ReDim PLfinnolietgadi(skaits)
583:    ReDim PLfinnolietmenesi(skaits)
137:    ReDim PLdatidatums(skaits)
138:    ReDim PLpiezime(skaits)
590:    ReDim PLsum1(skaits)
600:    ReDim PLsum2(skaits)
610:    ReDim PLsum3(skaits)
620:    ReDim PLsum4(skaits)
630:    ReDim PLsum5(skaits)
640:    ReDim PLsum6(skaits)
650:    ReDim PLsum7(skaits)
660:    ReDim PLsum8(skaits)
670:    ReDim PLsum9(skaits)

1000:   SQL = "SELECT *, "
1001:   SQL = SQL & " Vards + Uzvards AS PLstrukturvieniba, "
1002:   SQL = SQL & " CASE PLfinnoliet WHEN 0 THEN 0 ELSE 100 / PLfinnoliet END AS PLfinnolietgadi, "
1003:   SQL = SQL & " CASE PLfinnoliet WHEN 0 THEN  0 ELSE 100 / PLfinnoliet * 12 END  AS PLfinnolietmenesi, "
1004:   SQL = SQL & " CASE PLdatikods WHEN 1 THEN PLsumplus WHEN 3 THEN PLsumplus ELSE 0 END AS PLsum1 "
1009:   SQL = SQL & " FROM Klients, PLsaraksts, PLgrupa, PLdati "
1010:   SQL = SQL & " WHERE PLstrukturvienibaID = KlientsID "
1011:   SQL = SQL & " AND PLdati.PLsarakstsID = PLsaraksts.PLsarakstsID "
1020:   SQL = SQL & " AND PLsaraksts.PLgrupaID = PLgrupa.PLgrupaID "
1030:   SQL = SQL & frmplatskaites.Atlasebezdatuma()
1040:   SQL = SQL & " Order BY PLinvnr, PLsaraksts.PLsarakstsID, PLdatidatums"

1990:   skaits = 1
1999:   PLsarakstsIDGaidamais = -1

2000:   cmd.CommandText = SQL
2010:   cn = cmd.ExecuteReader
2020:   While cn.Read
2030:       If PLsarakstsIDGaidamais <> CInt(cn.Item("PLsarakstsID")) Then
2040:           PLfinnolietVisu = 0
2050:           PLsum7a = 0
2060:           PLsum9a = 0

2070:           PLsarakstsIDGaidamais = CInt(cn.Item("PLsarakstsID"))
2080:       End If

2090:       PLsarakstsID(skaits) = CInt(cn.Item("PLsarakstsID"))
2100:       PLgrupakods(skaits) = CStr(cn.Item("PLgrupakods"))
2110:       PLgrupanosaukums(skaits) = CStr(cn.Item("PLgrupanosaukums"))
2120:       PLinvnr(skaits) = CStr(cn.Item("PLinvnr"))
2130:       CardNumbers(skaits) = CStr(cn.Item("PLkartnr"))
2140:       AssetNames(skaits) = CStr(cn.Item("PLnosaukums"))
2150:       PLsakdatums(skaits) = CDate(cn.Item("PLsakdatums"))
2160:       PLsakdokuments(skaits) = CStr(cn.Item("PLsakdokuments"))

2180:       PLfinnoliet(skaits) = CDec(cn.Item("PLfinnoliet"))
2190:       PLnodnoliet(skaits) = CDec(cn.Item("PLnodnoliet"))

2200:       PLstrukturvieniba(skaits) = CStr(cn.Item("Vards")) & " " & CStr(cn.Item("Uzvards"))

2201:       PLfinnolietgadi(skaits) = CDec(cn.Item("PLfinnolietgadi"))

2203:       PLfinnolietmenesi(skaits) = CDec(cn.Item("PLfinnolietmenesi"))

2204:       PLdatidatums(skaits) = CDate(cn.Item("PLdatidatums"))
2205:       PLpiezime(skaits) = CStr(cn.Item("PLpiezime"))

2322:       Select Case CInt(cn.Item("PLdatikods"))
                ' Code 0 leaves every movement column at zero and the running totals unchanged.
                ' Code 5 only sets the note.
                Case 0
2330:           Case 1
2332:               PLsum1(skaits) = CDec(cn.Item("PLsumplus"))
2333:               PLfinnolietVisu = PLfinnolietVisu + CDec(cn.Item("PLsumplus"))
2334:               PLsum7a = PLsum7a + CDec(cn.Item("PLsumplus"))
2335:               PLsum9a = PLsum9a + CDec(cn.Item("PLsumplus"))

2340:           Case 2
2341:               PLsum2(skaits) = CDec(cn.Item("PLsumplus"))
2342:               PLfinnolietVisu = PLfinnolietVisu + CDec(cn.Item("PLsumplus"))
2343:               PLsum7a = PLsum7a + CDec(cn.Item("PLsumplus"))
2344:               PLsum9a = PLsum9a + CDec(cn.Item("PLsumplus"))

2350:           Case 3
2351:               PLsum1(skaits) = CDec(cn.Item("PLsumplus"))
2352:               PLfinnolietVisu = PLfinnolietVisu + CDec(cn.Item("PLsumplus"))
2353:               PLsum7a = PLsum7a + CDec(cn.Item("PLsumplus"))
2354:               PLsum9a = PLsum9a + CDec(cn.Item("PLsumplus"))

2360:           Case 4
2361:               If CDec(cn.Item("PLsumplus")) < 0 Then
2362:                   PLsum4(skaits) = CDec(cn.Item("PLsumplus"))
2363:               Else
2364:                   PLsum3(skaits) = CDec(cn.Item("PLsumplus"))
2365:               End If
2366:               PLfinnolietVisu = PLfinnolietVisu + CDec(cn.Item("PLsumplus"))
2367:               PLsum7a = PLsum7a + CDec(cn.Item("PLsumplus"))
2368:               PLsum9a = PLsum9a + CDec(cn.Item("PLsumplus"))

2369:           Case 5
2370:               PLpiezime(skaits) = "Likvidācijas vērtība: " & CDec(cn.Item("PLsumplus")).ToString("0.00")

2371:           Case 10
2372:               PLsum6(skaits) = CDec(cn.Item("PLsumminus"))
2373:               PLsum7a = PLsum7a - CDec(cn.Item("PLsumminus"))

2380:           Case 11
2381:               PLsum8(skaits) = CDec(cn.Item("PLsumminus"))
2382:               PLsum9a = PLsum9a - CDec(cn.Item("PLsumminus"))

            End Select

2436:       PLsum5(skaits) = PLfinnolietVisu
2437:       PLsum7(skaits) = PLsum7a
2438:       PLsum9(skaits) = PLsum9a

            ' Slot 0 is never filled, so ReDim(skaits) gives exactly one slot per counted row.
            skaits = skaits + 1
4000:   End While
8000:   cn.Close()

8010:   cnnDB.Close()
8020:   cmd.Dispose()
8030:   cnnDB.Dispose()

        ' Both column captions show the balance currency.
        Label38.Text = "summā (" & BilancesValuta & ")"
        Label40.Text = "summā (" & BilancesValuta & ")"

9000:   Exit Sub
' Logs the error, closes the reader and connection, and leaves no rows for the report to fetch.
' The currency labels set above are then skipped.
Err_Renamed:
9030:   Kluda(Me.Name, "arpl2_DataInitialize", Erl(), Err.Number, Err.Source, Err.Description)
        ' An error raised inside this handler is not caught again by the same On Error GoTo and
        ' would escape DataInitialize, so each cleanup step here must not fail. IsClosed is
        ' checked because the reader is already closed when the failure comes after it was closed,
        ' for example during cnnDB.Close.
        If cn IsNot Nothing AndAlso Not cn.IsClosed Then cn.Close()
        ' The command is disposed before the connection it uses, in the same order as the normal
        ' path. Disposing the connection also releases it when the error came between Open and
        ' Close, because disposing an open ADO.NET connection closes it.
        cmd.Dispose()
        cnnDB.Dispose()
        ' Shrinking PLsarakstsID to a single slot makes its UBound 0. FetchData then moves
        ' _currentRow from 0 to 1, finds it equal to UBound + 1 and sets EOF before reading any
        ' array. Only this array is resized because FetchData takes its end from PLsarakstsID
        ' alone. The other arrays may keep the size from the count and any partial rows the reader
        ' wrote.
        ReDim PLsarakstsID(0)
    End Sub

    ''' <summary>
    ''' Hands the report one array row per call and ends the data once the index passes the last
    ''' filled slot.
    ''' </summary>
    Private Sub arpl2_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo Err_Renamed
20:
30:     eArgs.EOF = False

        ' Rows start at slot 1, so the first fetch moves past the unused slot 0.
        If _currentRow = 0 Then
            ' _currentRow is not declared in this method, so its value carries from one fetch to
            ' the next. The end comes from the array bound set by the count, not from how many
            ' rows the reader wrote. A count of 3 gives UBound 3, so slots 1, 2 and 3 are served,
            ' and the call with _currentRow 4 sets EOF. If the count exceeds the rows actually
            ' read, the extra slots are served with their default values.
            _currentRow = 1
        End If
50:     If _currentRow = UBound(PLsarakstsID) + 1 Then
60:         eArgs.EOF = True
70:         Exit Sub
        End If
99:     Fields("PLsarakstsID").Value = PLsarakstsID(_currentRow)
100:    Fields("PLgrupakods").Value = PLgrupakods(_currentRow)
110:    Fields("PLinvnr").Value = PLinvnr(_currentRow)
120:    Fields("PLkartnr").Value = CardNumbers(_currentRow)
130:    Fields("PLnosaukums").Value = AssetNames(_currentRow)
131:    Fields("PLstrukturvieniba").Value = PLstrukturvieniba(_currentRow)
132:    Fields("PLsakdatums").Value = PLsakdatums(_currentRow)

133:    Fields("PLfinnolietgadi").Value = PLfinnolietgadi(_currentRow)
134:    Fields("PLfinnolietmenesi").Value = PLfinnolietmenesi(_currentRow)

135:    Fields("PLfinnoliet").Value = PLfinnoliet(_currentRow)
136:    Fields("PLnodnoliet").Value = PLnodnoliet(_currentRow)
137:    Fields("PLdatidatums").Value = PLdatidatums(_currentRow)
138:    Fields("PLpiezime").Value = PLpiezime(_currentRow)

140:    Fields("PLsum1").Value = PLsum1(_currentRow)
150:    Fields("PLsum1").Value = PLsum1(_currentRow)
160:    Fields("PLsum2").Value = PLsum2(_currentRow)
170:    Fields("PLsum3").Value = PLsum3(_currentRow)
180:    Fields("PLsum4").Value = PLsum4(_currentRow)
190:    Fields("PLsum5").Value = PLsum5(_currentRow)
200:    Fields("PLsum6").Value = PLsum6(_currentRow)
210:    Fields("PLsum7").Value = PLsum7(_currentRow)
220:    Fields("PLsum8").Value = PLsum8(_currentRow)
230:    Fields("PLsum9").Value = PLsum9(_currentRow)

240:    _currentRow = _currentRow + 1

9000:   Exit Sub
' Ends the data after logging, so the report stops rather than fetching again.
Err_Renamed:
9030:   Kluda(Me.Name, "arpl2_FetchData", Erl(), Err.Number, Err.Source, Err.Description)
9040:   eArgs.EOF = True

    End Sub
End Class
