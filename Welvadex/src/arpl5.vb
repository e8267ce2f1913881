Imports VistaDB.Provider
Public Class arpl5
    ''' <summary>
    ''' The connection stays open from DataInitialize until FetchData finds no more rows. Only then
    ''' are the reader, connection and command closed and disposed.
    ''' </summary>
    Private cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
    Private cmd As New VistaDBCommand("", cnn)
    Private dread As VistaDBDataReader

    ''' <summary>
    ''' This runs once before any FetchData call. It builds the header text from GetAtslega and the
    ''' form's selections, then opens the reader. Dates are sent as text. The period end is kept
    ''' inclusive up to T23:59:59 of the second date.
    ''' </summary>
    Private Sub arpl5_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo Labelit9000
20:     Dim as1, sql As String
60:     Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
61:     Label13.Text = GetAtslega("Company")
62:     Label12.Text = "Reģistrācijas numurs: " & GetAtslega("NMR")
63:     Label14.Text = "Adrese:" & GetAtslega("Iela") & ", " & GetAtslega("pilseta") & ", " & GetAtslega("pastsid")
64:     Label8.Text = "Atlases nosacījumi: periods no " & Format(frmplatskaites.DateTimePicker1.Value, "dd.MM.yyyy") & " līdz " & Format(frmplatskaites.DateTimePicker2.Value, "dd.MM.yyyy") & _
                "; PL grupa: " & frmplatskaites.Combo1.Text _
                & "; atrašanās vieta: " & frmplatskaites.Combo2.Text _
                & "; atbildīgais darbinieks: " & frmplatskaites.Combo3.Text _
                & "; pamatlīdzeklis: " & frmplatskaites.Combo4.Text
65:     Label4.Text = WelvadexVersija()
90:     Label10.Text = "Atlikusī vērtība, " & BilancesValuta

        ' These field names must match the DataField values in the designer. The footer subtotals
        ' for "1" and "5" to "14" read the same names. "1" is counted and the others are summed.
        With Me
100:        .Fields.Add("1") ' PLgrupakods
110:        .Fields.Add("2") ' PLinvnr
120:        .Fields.Add("3") ' PLkartnr
130:        .Fields.Add("4") ' PLnosaukums
140:        .Fields.Add("5") ' PLsum1
150:        .Fields.Add("6") ' PLsum2
160:        .Fields.Add("7") ' PLsum3 = PLsum1 - PLsum2 - Atlikumi perioda sākumā
170:        .Fields.Add("8") ' PLsum4
180:        .Fields.Add("9") ' PLsum5
190:        .Fields.Add("10") ' PLsum6
200:        .Fields.Add("11") ' PLsum7
210:        .Fields.Add("12") ' PLsum8
220:        .Fields.Add("13") ' PLsum9
            ' PLsum10 = PLsum8-PLsum9
230:        .Fields.Add("14") ' Atlikusī vērtība)
        End With

        ' Assets with a code 3 record dated before the period start. The outer WHERE ID NOT IN
        ' drops them from the report entirely. The variable sql first holds the list of assets
        ' with code 3 in the period. It must be spliced into SqlPLsumma before it is reassigned to
        ' the final query.
        Dim sqlPLsarakstaID As String
231:    as1 = frmplatskaites.Atlasebezdatuma()
        ' Lai darbotos konstrukcijas " IN (sqlPLsarakstaID)" sql vajadzīgi šādu nosacījumu kopa,
232:    sqlPLsarakstaID = "SELECT PLsaraksts.PLsarakstsID AS ID FROM PLsaraksts, PLdati "
233:    sqlPLsarakstaID &= " WHERE PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "
        ' Vispirms atlasa tos PL, kam ir atgrūšanas datums pirms atskaites perioda sākuma.
        ' Tie nav jāiekļauj.
240:    sqlPLsarakstaID &= " AND PLdatikods = 3 "
250:    sqlPLsarakstaID &= " AND PLdatidatums < '" & frmplatskaites.DateTimePicker1.Value.ToString("yyyy\-MM\-dd") & "T00:00:00' "
        ' Nepieciešamas PL sarakstid darbībām atskaites periodā
260:    sql = "SELECT PLsaraksts.PLsarakstsID AS ID FROM PLsaraksts, PLdati "
270:    sql &= " WHERE PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "
280:    sql &= " AND PLdatikods = 3 "
290:    sql &= " AND PLdatidatums >= '" & frmplatskaites.DateTimePicker1.Value.ToString("yyyy\-MM\-dd") & "T00:00:00' "
300:    sql &= " AND PLdatidatums <= '" & frmplatskaites.DateTimePicker2.Value.ToString("yyyy\-MM\-dd") & "T23:59:59' "

        ' Four UNION ALL branches each give one row per asset, and the outer query sums them by
        ' asset. The first branch takes opening balances from records dated before the period
        ' start: PLsum1 adds PLsumplus for codes 0 to 4, and PLsum2 adds PLsumminus for code 11.
        ' The second branch takes the period changes: PLsum4 adds codes 1, 2 and 4, and PLsum5
        ' adds code 11. The third and fourth branches use IN and NOT IN on the same list of assets
        ' with code 3 in the period, so each asset falls into exactly one of them. Assets in that
        ' list get PLsum6 and PLsum7 and zero closing balances. All other assets get PLsum8 and
        ' PLsum9. Example: 1000 in PLsumplus and 300 in PLsumminus before the start give PLsum3 =
        ' 700.
        Dim SqlPLsumma As String
1000:   SqlPLsumma = "SELECT PLsaraksts.PLsarakstsID AS ID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, "
        ' Atlikumi perioda sākumā
1001:   SqlPLsumma &= " SUM(IIF(PLdatikods >=0 AND PLdatikods <=4,PLsumplus,0)) AS PLsum1, "
1002:   SqlPLsumma &= " SUM(IIF(PLdatikods = 11,PLsumminus,0)) AS PLsum2, "
        ' Laukus PLsum10 aprēķina ar matemātisku darbību.
        ' Pēc tam no field8 jāatņem field 9.
        ' Lauki, kas paliek ar noklusēto vērtību 0
        'Perioda izmaiņas
1005:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum4, CAST(0 AS Decimal) AS PLsum5, CAST(0 AS Decimal) AS PLsum6, CAST(0 AS Decimal) AS PLsum7, "
        'Atlikumi perioda beigās
1006:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum8, CAST(0 AS Decimal) AS PLsum9 "
        ' No kura tabula atlasam rekordus?
1030:   SqlPLsumma &= " FROM PLgrupa, PLsaraksts, PLdati "
1040:   SqlPLsumma &= " WHERE PLgrupa.PLgrupaID = PLsaraksts.PLgrupaID "
        ' Piesaistam vēl tabulu PLdati datu iegūšanai
1050:   SqlPLsumma &= " AND PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "
        ' Pirmā daļa - atlasa rekordus no datu tabulas PLdati
        ' tā kā: šai summai jābūt atskaites perioda sākuma datumam aktuālai vērtībai!!!
1060:   SqlPLsumma &= " AND PLdatidatums < '" & frmplatskaites.DateTimePicker1.Value.ToString("yyyy\-MM\-dd") & "T00:00:00' "
1065:   SqlPLsumma &= as1

        ' Apakšvaicājuma PLsaraksta pēdējo grupēšanas daļa
1070:   SqlPLsumma &= " GROUP BY PLsaraksts.PLsarakstsID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods"
        ' Otra daļa  - Atlasa rekordus no tās pašas datu tabulas PLdati atlasāmajā periodā
1210:   SqlPLsumma &= " UNION ALL "
        ' Lauki, kas tiek aizpildīti ar vērtībām
1220:   SqlPLsumma &= " SELECT PLsaraksts.PLsarakstsID AS ID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, "
        ' Pirmie diviin lauki, PLSum1 un PLsum2 šajā summēšanas daļā iepriekš uzdotā noteikuma dēļ tiek aizpildīti ar 0.
1221:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum1, CAST(0 AS Decimal) AS PLsum2, "


1230:   SqlPLsumma &= " SUM(IIF(PLdatikods=1 OR PLdatikods=2 OR PLdatikods=4,PLsumplus,0)) AS PLsum4, "
        ' Perioda izmaiņas
1240:   SqlPLsumma &= " SUM(IIF(PLdatikods = 11,PLsumminus,0)) AS PLsum5, "
1241:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum6, "
1242:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum7, "
        ' Atlikumi perioda beigās
1250:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum8, CAST(0 AS Decimal) AS PLsum9 "
        ' No kura tabula atlasam rekordus?
1260:   SqlPLsumma &= " FROM PLgrupa, PLsaraksts, PLdati "
1270:   SqlPLsumma &= " WHERE PLgrupa.PLgrupaID = PLsaraksts.PLgrupaID "
        ' Piesaistam vēl tabulu PLdati datu iegūšanai
1280:   SqlPLsumma &= " AND PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "
1291:   SqlPLsumma &= " AND PLdatidatums >= '" & frmplatskaites.DateTimePicker1.Value.ToString("yyyy\-MM\-dd") & "T00:00:00'"
1292:   SqlPLsumma &= " AND PLdatidatums <= '" & frmplatskaites.DateTimePicker2.Value.ToString("yyyy\-MM\-dd") & "T23:59:59'"
1293:   SqlPLsumma &= as1
        ' Apakšvaicājuma PLsaraksta pēdējo grupēšanas daļa
1300:   SqlPLsumma &= " GROUP BY PLsaraksts.PLsarakstsID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods"

1310:   SqlPLsumma &= " UNION ALL "
1320:   SqlPLsumma &= " SELECT PLsaraksts.PLsarakstsID AS ID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, "
        ' Lauki, kas paliek ar noklusēto vērtību 0
1321:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum1, CAST(0 AS Decimal) AS PLsum2, "
1322:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum4, "
1323:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum5, "
1324:   SqlPLsumma &= " SUM(IIF(PLdatikods =1 OR PLdatikods = 2 OR PLdatikods = 4,PLsumplus,0)) AS PLsum6, "
1325:   SqlPLsumma &= " SUM(IIF(PLdatikods = 11,PLsumminus,0)) AS PLsum7, "
1326:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum8, CAST(0 AS Decimal) AS PLsum9 "
        ' No kura tabula atlasam rekordus?
1327:   SqlPLsumma &= " FROM PLgrupa, PLsaraksts, PLdati "
1328:   SqlPLsumma &= " WHERE PLgrupa.PLgrupaID = PLsaraksts.PLgrupaID "
        ' Piesaistam vēl tabulu PLdati datu iegūšanai
1329:   SqlPLsumma &= " AND PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "

1331:   SqlPLsumma &= " AND PLdatidatums <= '" & frmplatskaites.DateTimePicker2.Value.ToString("yyyy\-MM\-dd") & "T23:59:59'"
1332:   SqlPLsumma &= " AND PLsaraksts.PLsarakstsID IN (" & sql & ")"


1333:   SqlPLsumma &= as1

1334:   SqlPLsumma &= " GROUP BY PLsaraksts.PLsarakstsID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods"

1335:   SqlPLsumma &= " UNION ALL "
1350:   SqlPLsumma &= " SELECT PLsaraksts.PLsarakstsID AS ID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, "
        ' Lauki, kas paliek ar noklusēto vērtību 0
1351:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum1, CAST(0 AS Decimal) AS PLsum2, "
1352:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum4, CAST(0 AS Decimal) AS PLsum5, "
1353:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum6, "
1354:   SqlPLsumma &= " CAST(0 AS Decimal) AS PLsum7, "
1360:   SqlPLsumma &= " SUM(IIF(PLdatikods >=0 AND PLdatikods <=4,PLsumplus,0)) AS PLsum8, "
1361:   SqlPLsumma &= " SUM(IIF(PLdatikods = 11,PLsumminus,0)) AS PLsum9 "
        ' No kura tabula atlasam rekordus?
1362:   SqlPLsumma &= " FROM PLgrupa, PLsaraksts, PLdati "
1363:   SqlPLsumma &= " WHERE PLgrupa.PLgrupaID = PLsaraksts.PLgrupaID "
        ' Piesaistam vēl tabulu PLdati datu iegūšanai
1364:   SqlPLsumma &= " AND PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "
1365:   SqlPLsumma &= " AND PLdatidatums <= '" & frmplatskaites.DateTimePicker2.Value.ToString("yyyy\-MM\-dd") & "T23:59:59'"
        ' Aizliedz atlasīt PLsarakstus, kas atlasīti kā periodā iekļautu PL sarakstiem.
1366:   SqlPLsumma &= " AND PLsaraksts.PLsarakstsID NOT IN (" & sql & ")"
1367:   SqlPLsumma &= as1
1368:   SqlPLsumma &= " GROUP BY PLsaraksts.PLsarakstsID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods"

        ' Augstākā līmeņa vaicājuma salikšana - uzskaites peroida vēsture
1500:   sql = "SELECT PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, " & _
            "SUM(PLsum1) AS PLsum1, SUM(PLsum2) AS PLsum2, SUM(PLsum1-PLsum2) AS PLsum3, SUM(PLsum4) AS PLsum4, SUM(PLsum5) AS PLsum5, " & _
            "SUM(PLsum6) AS PLsum6, SUM(PLsum7) AS PLsum7, SUM(PLsum8) AS PLsum8, SUM(PLsum9) AS PLsum9, " & _
            "SUM(PLsum8-PLsum9) AS PLsum10" & _
            " FROM (" & SqlPLsumma & ")" & _
            " WHERE ID NOT IN (" & sqlPLsarakstaID & ")" & _
            " GROUP BY PLinvnr, PLkartnr, PLnosaukums, PLgrupakods" & _
            " ORDER BY PLgrupakods, PLinvnr"
1600:   cnn.Open()
1610:   cmd.CommandText = sql
1620:   dread = cmd.ExecuteReader
1630:   Label34.Text = "Kopā, " & BilancesValuta & ":"
9000:   Exit Sub

' Erl reports the numbered label of the failing line. Renumbering the labels changes what Kluda
' records.
Labelit9000:
9030:   Kluda(Me.Name, "arpl5_DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   If dread IsNot Nothing Then
9050:       dread.Close()
9060:       dread = Nothing
9070:   End If
9080:   cnn.Close()
9090:   cmd.Dispose()
9100:   cnn.Dispose()

    End Sub


    ''' <summary>
    ''' Each call supplies one row. Setting EOF to True ends the detail section.
    ''' </summary>
    Private Sub arpl5_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
10:     On Error GoTo Labelit9000
99:     If dread.Read Then
100:        Me.Fields("1").Value = CStr(dread("PLgrupakods"))
110:        Me.Fields("2").Value = CStr(dread("PLinvnr"))
120:        Me.Fields("3").Value = CStr(dread("PLkartnr"))
130:        Me.Fields("4").Value = CStr(dread("PLnosaukums"))
140:        Me.Fields("5").Value = CDec(dread("PLsum1"))
150:        Me.Fields("6").Value = CDec(dread("PLsum2"))
160:        Me.Fields("7").Value = CDec(dread("PLsum3"))
170:        Me.Fields("8").Value = CDec(dread("PLsum4"))
180:        Me.Fields("9").Value = CDec(dread("PLsum5"))
190:        Me.Fields("10").Value = CDec(dread("PLsum6"))
200:        Me.Fields("11").Value = CDec(dread("PLsum7"))
210:        Me.Fields("12").Value = CDec(dread("PLsum8"))
220:        Me.Fields("13").Value = CDec(dread("PLsum9"))
230:        Me.Fields("14").Value = CDec(dread("PLsum10"))

240:        eArgs.EOF = False
250:    Else
260:        eArgs.EOF = True
270:        dread.Close()
280:        cnn.Close()
290:        cmd.Dispose()
300:        cnn.Dispose()
310:    End If
9000:   Exit Sub
' EOF is set to True here so a failed read ends the report instead of asking for more rows.
Labelit9000:
9030:   Kluda(Me.Name, "arpl5_FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   eArgs.EOF = True
9050:   If dread IsNot Nothing Then
9060:       dread.Close()
9070:       cnn.Close()
9080:       cmd.Dispose()
9090:       cnn.Dispose()
9100:   End If
        Exit Sub
    End Sub


End Class
