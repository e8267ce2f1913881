''' <summary>
''' Builds a landscape fixed-asset report for the period and filters chosen on frmplatskaites, with
''' company header labels and a line that restates those filters. DataInitialize registers the
''' fields "1" to "14", assembles one nested SQL statement, opens the shared connection and leaves a
''' data reader open. FetchData then reads one row per call, putting the four text columns through
''' CStr and the ten sums through CDec into those fields in query column order. The connection,
''' command and reader are class fields shared by both handlers, so FetchData depends on
''' DataInitialize having run first and created the reader. Both handlers report errors through
''' Kluda and release the database objects on their own paths.
''' </summary>
Public Class arpl4
    ''' <summary>
    ''' The connection is opened in DataInitialize and is closed in FetchData once Read returns
    ''' False or a row fails, or in DataInitialize if the reader was not created.
    ''' </summary>
    Dim cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
    ''' <summary>
    ''' Created with empty command text bound to cnn; DataInitialize sets CommandText to the final
    ''' query just before ExecuteReader, and FetchData disposes it once reading ends or fails.
    ''' </summary>
    Dim cmd As New VistaDB.Provider.VistaDBCommand("", cnn)
    ''' <summary>
    ''' Stays Nothing until ExecuteReader returns, and DataInitialize's handler relies on that: a
    ''' Nothing reader there means FetchData will never read rows and reach its own close, so the
    ''' connection is closed in the handler instead.
    ''' </summary>
    Dim dread As VistaDB.Provider.VistaDBDataReader

    'cilme 31.07.2017.
    Private Sub arpl4_DataInitialize(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles Me.DataInitialize
10:     On Error GoTo ErrorHandler
20:
30:
40:
50:
60:     Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
61:     Label13.Text = GetAtslega("Company")
62:     Label12.Text = "Reģistrācijas numurs: " + GetAtslega("NMR")
63:     Label14.Text = "Adrese:" + GetAtslega("Iela") + ", " _
            + GetAtslega("pilseta") + ", " + GetAtslega("pastsid")

64:     Label8.Text = "Atlases nosacījumi: periods no " + Format(frmplatskaites.DateTimePicker1.Value, _
            "dd.MM.yyyy") + " līdz " + Format(frmplatskaites.DateTimePicker2.Value, "dd.MM.yyyy") _
            + "; PL grupa: " + frmplatskaites.Combo1.Text _
            + "; atrašanās vieta: " + frmplatskaites.Combo2.Text _
            + "; atbildīgais darbinieks: " + frmplatskaites.Combo3.Text _
            + "; pamatlīdzeklis: " + frmplatskaites.Combo4.Text


65:     Label4.Text = WelvadexVersija()

90:     Label10.Text = "Atlikusī vērtība, " + BilancesValuta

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

231:    Dim PLvieta As String = frmplatskaites.Atlasebezdatuma
232:    Dim PLdatut189 As String = "SELECT PLsaraksts.PLsarakstsID AS ID FROM PLsaraksts, PLdati "
233:    PLdatut189 = PLdatut189 + " WHERE PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "
240:    PLdatut189 = PLdatut189 + " AND PLdatikods = 3 "
250:    PLdatut189 = PLdatut189 + " AND PLdatidatums < '" _
             + frmplatskaites.DateTimePicker1.Value.ToString("yyyy\-MM\-dd") + "T00:00:00' "


260:    Dim PLdatut11891 As String = "SELECT PLsaraksts.PLsarakstsID AS ID FROM PLsaraksts, PLdati "
270:    PLdatut11891 = PLdatut11891 + " WHERE PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "
280:    PLdatut11891 = PLdatut11891 + " AND PLdatikods = 3 "
290:    PLdatut11891 = PLdatut11891 + " AND PLdatidatums >= '" _
             + frmplatskaites.DateTimePicker1.Value.ToString("yyyy\-MM\-dd") + "T00:00:00' "
300:    PLdatut11891 = PLdatut11891 + " AND PLdatidatums <= '" _
           + frmplatskaites.DateTimePicker2.Value.ToString("yyyy\-MM\-dd") + "T23:59:59' "

        ' Per-asset opening balances: for rows dated before the start date, PLsum1 sums PLsumplus
        ' of codes 0 to 4 and PLsum2 sums PLsumminus of code 10. The other sum columns are zero so
        ' that the row lines up column for column with the UNION ALL branches that follow. PLvieta
        ' is appended as further WHERE text, so it has to be empty or begin with a connective such
        ' as AND.
        Dim vaicajums1896 As String

1000:   vaicajums1896 = "SELECT PLsaraksts.PLsarakstsID AS ID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, "
1001:   vaicajums1896 = vaicajums1896 + " SUM(IIF(PLdatikods >=0 AND PLdatikods <=4,PLsumplus,0)) AS PLsum1, "
1002:   vaicajums1896 = vaicajums1896 + " SUM(IIF(PLdatikods = 10,PLsumminus,0)) AS PLsum2, "


1005:   vaicajums1896 = vaicajums1896 + " CAST(0 AS Decimal) AS PLsum4, CAST(0 AS Decimal) AS PLsum5, CAST(0 AS Decimal) AS PLsum6, CAST(0 AS Decimal) AS PLsum7, "
1006:   vaicajums1896 = vaicajums1896 + " CAST(0 AS Decimal) AS PLsum8, CAST(0 AS Decimal) AS PLsum9 "
1030:   vaicajums1896 = vaicajums1896 + " FROM PLgrupa, PLsaraksts, PLdati "
1040:   vaicajums1896 = vaicajums1896 + " WHERE PLgrupa.PLgrupaID = PLsaraksts.PLgrupaID "
1050:   vaicajums1896 = vaicajums1896 + " AND PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "
1060:   vaicajums1896 = vaicajums1896 + " AND PLdatidatums < '" _
           + frmplatskaites.DateTimePicker1.Value.ToString("yyyy\-MM\-dd") + "T00:00:00' "

1065:   vaicajums1896 = vaicajums1896 + PLvieta
1070:   vaicajums1896 = vaicajums1896 + " GROUP BY PLsaraksts.PLsarakstsID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods"


        ' Starts as Nothing, which VB concatenates as an empty string, and its text opens with
        ' UNION ALL, so it is only valid appended right after vaicajums1896. It holds three
        ' branches. The first takes period rows and gives PLsum4 (plus of codes 1, 2 and 4) and
        ' PLsum5 (minus of code 10). The second takes rows up to the end date for assets with a
        ' code-3 row inside the period and gives PLsum6 and PLsum7 the same way. The third takes
        ' rows up to the end date for the other assets and gives PLsum8 (codes 0 to 4) and PLsum9
        ' (code 10). The IN and NOT IN tests put each asset into just one of the last two
        ' branches.
        Dim vaicajums1899 As String

1210:   vaicajums1899 = vaicajums1899 + " UNION ALL "
1220:   vaicajums1899 = vaicajums1899 + " SELECT PLsaraksts.PLsarakstsID AS ID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, "
1221:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum1, CAST(0 AS Decimal) AS PLsum2, "

1230:   vaicajums1899 = vaicajums1899 + " SUM(IIF(PLdatikods=1 OR PLdatikods=2 OR PLdatikods=4,PLsumplus,0)) AS PLsum4, "
1240:   vaicajums1899 = vaicajums1899 + " SUM(IIF(PLdatikods = 10,PLsumminus,0)) AS PLsum5, "


1241:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum6, "
1242:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum7, "


1250:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum8, CAST(0 AS Decimal) AS PLsum9 "


1260:   vaicajums1899 = vaicajums1899 + " FROM PLgrupa, PLsaraksts, PLdati "
1270:   vaicajums1899 = vaicajums1899 + " WHERE PLgrupa.PLgrupaID = PLsaraksts.PLgrupaID "
1280:   vaicajums1899 = vaicajums1899 + " AND PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "


1291:   vaicajums1899 = vaicajums1899 + " AND PLdatidatums >= '" _
           + frmplatskaites.DateTimePicker1.Value.ToString("yyyy\-MM\-dd") + "T00:00:00'"
1292:   vaicajums1899 = vaicajums1899 + " AND PLdatidatums <= '" _
          + frmplatskaites.DateTimePicker2.Value.ToString("yyyy\-MM\-dd") + "T23:59:59'"

1293:   vaicajums1899 = vaicajums1899 + PLvieta

1300:   vaicajums1899 = vaicajums1899 + " GROUP BY PLsaraksts.PLsarakstsID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods"

1310:   vaicajums1899 = vaicajums1899 + " UNION ALL "
1320:   vaicajums1899 = vaicajums1899 + " SELECT PLsaraksts.PLsarakstsID AS ID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, "
1321:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum1, CAST(0 AS Decimal) AS PLsum2, "
1322:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum4, "
1323:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum5, "
1324:   vaicajums1899 = vaicajums1899 + " SUM(IIF(PLdatikods =1 OR PLdatikods = 2 OR PLdatikods = 4,PLsumplus,0)) AS PLsum6, "
1325:   vaicajums1899 = vaicajums1899 + " SUM(IIF(PLdatikods = 10,PLsumminus,0)) AS PLsum7, "
1326:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum8, CAST(0 AS Decimal) AS PLsum9 "
1327:   vaicajums1899 = vaicajums1899 + " FROM PLgrupa, PLsaraksts, PLdati "
1328:   vaicajums1899 = vaicajums1899 + " WHERE PLgrupa.PLgrupaID = PLsaraksts.PLgrupaID "
1329:   vaicajums1899 = vaicajums1899 + " AND PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "

1331:   vaicajums1899 = vaicajums1899 + " AND PLdatidatums <= '" _
          + frmplatskaites.DateTimePicker2.Value.ToString("yyyy\-MM\-dd") + "T23:59:59'"

1332:   vaicajums1899 = vaicajums1899 + " AND PLsaraksts.PLsarakstsID IN (" + PLdatut11891 + ")"
1333:   vaicajums1899 = vaicajums1899 + PLvieta
1334:   vaicajums1899 = vaicajums1899 + " GROUP BY PLsaraksts.PLsarakstsID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods"


1335:   vaicajums1899 = vaicajums1899 + " UNION ALL "
1350:   vaicajums1899 = vaicajums1899 + " SELECT PLsaraksts.PLsarakstsID AS ID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, "
1351:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum1, CAST(0 AS Decimal) AS PLsum2, "
1352:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum4, CAST(0 AS Decimal) AS PLsum5, "
1353:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum6, "
1354:   vaicajums1899 = vaicajums1899 + " CAST(0 AS Decimal) AS PLsum7, "
1360:   vaicajums1899 = vaicajums1899 + " SUM(IIF(PLdatikods >=0 AND PLdatikods <=4,PLsumplus,0)) AS PLsum8, "
1361:   vaicajums1899 = vaicajums1899 + " SUM(IIF(PLdatikods = 10,PLsumminus,0)) AS PLsum9 "
1362:   vaicajums1899 = vaicajums1899 + " FROM PLgrupa, PLsaraksts, PLdati "
1363:   vaicajums1899 = vaicajums1899 + " WHERE PLgrupa.PLgrupaID = PLsaraksts.PLgrupaID "
1364:   vaicajums1899 = vaicajums1899 + " AND PLsaraksts.PLsarakstsID = PLdati.PLsarakstsID "

1365:   vaicajums1899 = vaicajums1899 + " AND PLdatidatums <= '" _
          + frmplatskaites.DateTimePicker2.Value.ToString("yyyy\-MM\-dd") + "T23:59:59'"

1366:   vaicajums1899 = vaicajums1899 + " AND PLsaraksts.PLsarakstsID NOT IN (" + PLdatut11891 + ")"
1367:   vaicajums1899 = vaicajums1899 + PLvieta
1368:   vaicajums1899 = vaicajums1899 + " GROUP BY PLsaraksts.PLsarakstsID, PLinvnr, PLkartnr, PLnosaukums, PLgrupakods"


        ' Regroups the union by asset so that each asset yields one report row. It derives PLsum3
        ' = PLsum1 − PLsum2 and PLsum10 = PLsum8 − PLsum9, and drops every asset with a code-3 row
        ' dated before the start date. Example: an asset with 1000 plus (code 0) and 200 minus
        ' (code 10) before the start, 300 plus (code 1) in the period and no code-3 row gives
        ' PLsum1 1000, PLsum2 200, PLsum3 800, PLsum4 300, PLsum8 1300, PLsum9 200 and PLsum10
        ' 1100. An asset with no rows up to the end date produces no row. Rows are ordered by
        ' group code, then inventory number.
        Dim vaicajums As String


1500:   vaicajums = "SELECT PLinvnr, PLkartnr, PLnosaukums, PLgrupakods, " _
            + "SUM(PLsum1) AS PLsum1, SUM(PLsum2) AS PLsum2, SUM(PLsum1-PLsum2) AS PLsum3, " _
            + "SUM(PLsum4) AS PLsum4, SUM(PLsum5) AS PLsum5, SUM(PLsum6) AS PLsum6, SUM(PLsum7) AS PLsum7, " _
            + "SUM(PLsum8) AS PLsum8, SUM(PLsum9) AS PLsum9, SUM(PLsum8-PLsum9) AS PLsum10 " _
            + "FROM (" + vaicajums1896 + vaicajums1899 + ") WHERE ID NOT IN (" + PLdatut189 + ")" _
            + " GROUP BY PLinvnr, PLkartnr, PLnosaukums, PLgrupakods ORDER BY PLgrupakods, PLinvnr"

1600:   cnn.Open()
1610:   cmd.CommandText = vaicajums
1620:   dread = cmd.ExecuteReader

2000:   Label34.Text = "Kopā, " + BilancesValuta + ":"

        'Pabeigts darbs, 1.08. - 9.08.2017.

9000:   Exit Sub

' Reached on any failure in the setup above, including a failed open or query; Kluda receives the
' report name, handler name, the Erl line label and the error details.
ErrorHandler:
9030:   Kluda(Me.Name, "arpl4_DataInitialize", Erl, Err.Number, Err.Source, Err.Description)
9040:   If dread Is Nothing Then cnn.Close()
    End Sub

    'cilme 1.08.2017.
    Private Sub arpl4_FetchData(ByVal sender As Object, _
                                ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) _
                                Handles Me.FetchData
10:     On Error GoTo ErrorHandler

90:     If dread.Read() Then
91:
100:        Me.Fields("1").Value = CStr(dread.Item("PLgrupakods"))
110:        Me.Fields("2").Value = CStr(dread.Item("PLinvnr"))
120:        Me.Fields("3").Value = CStr(dread.Item("PLkartnr"))
130:        Me.Fields("4").Value = CStr(dread.Item("PLnosaukums"))
140:        Me.Fields("5").Value = CDec(dread.Item("PLsum1"))
150:        Me.Fields("6").Value = CDec(dread.Item("PLsum2"))
160:        Me.Fields("7").Value = CDec(dread.Item("PLsum3"))
170:        Me.Fields("8").Value = CDec(dread.Item("PLsum4"))
180:        Me.Fields("9").Value = CDec(dread.Item("PLsum5"))
190:        Me.Fields("10").Value = CDec(dread.Item("PLsum6"))
200:        Me.Fields("11").Value = CDec(dread.Item("PLsum7"))
210:        Me.Fields("12").Value = CDec(dread.Item("PLsum8"))
220:        Me.Fields("13").Value = CDec(dread.Item("PLsum9"))
230:        Me.Fields("14").Value = CDec(dread.Item("PLsum10"))

240:        eArgs.EOF = False
250:
        Else
260:        eArgs.EOF = True

270:        dread.Close()
280:        cnn.Close()
290:        cmd.Dispose()
300:        cnn.Dispose()
310:
        End If
9000:   Exit Sub

' Any failure while reading or converting a row, such as CDec meeting a value it cannot convert,
' ends the report by setting EOF. The handler then closes and disposes the same objects as the
' normal end-of-data branch, so the report stops fetching and does not touch the reader again.
ErrorHandler:
9030:   Kluda(Me.Name, "arpl4_FetchData", Erl, Err.Number, Err.Source, Err.Description)
9040:   eArgs.EOF = True
9050:   If dread IsNot Nothing Then dread.Close()
9060:   cnn.Close()
9070:   cmd.Dispose()
9080:   cnn.Dispose()
    End Sub
End Class
