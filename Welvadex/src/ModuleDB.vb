' Upgrades the schema and data of a VistaDB database file one stored version at a time. The
' current version lives in the Atslega table under the key "versija" and is read through
' GetAtslega. DBupdate first refuses any file whose stored version is higher than the running
' program's revision. It then walks a fixed, ascending chain of If blocks inside one connection
' and one command object; because each block re-reads the key, a single call can carry an old file
' through every later step. Most blocks write their new version number and a Sistemzurnals entry
' inside the same transaction as their schema changes.
Imports System.IO
Imports VistaDB.Provider

Partial Module ModuleDB

    ''' <summary>
    ''' Returns True only when the whole chain finishes, and False after a refused newer file or any
    ''' runtime error. Each block tests for one exact stored value, opens the shared connection,
    ''' runs its statements, and closes it again, so the next block always starts from a closed
    ''' connection. For example, a file stored at 140 runs the 140 block to 142, then the 142 block
    ''' to 144, then the 144 block to 145 in one call. The targets are not contiguous (16 jumps to
    ''' 18, 130 to 140), and a stored value that no block matches, such as 3, skips every step and
    ''' still returns True. A new step must go after the last block and test for the value that
    ''' block writes.
    ''' </summary>
    Function DBupdate() As Boolean
10:     On Error GoTo ErrH
11:     Dim i As Integer
20:     DBupdate = False

        'Pagaidām kontrole visam max. 2 g. vienvirziens:
        'Kolīdz datubāzes versija ir lielāka par programmas versiju, tiek pārtraukts darbs!

        ''2014.04.23 170 -18 numuri vienu versiju rādīt
120:    If Val(GetAtslega("versija")) > My.Application.Info.Version.Revision Then
129:        frmTip.Close()
130:        MessageBox.Show("Šo datubāzes failu bija apstrādājusi jaunākā šīs programmas versija 20XX.X." & Val(GetAtslega("versija")) & vbCrLf & "Lūdzu izmantot šo jauno vai vēl jaunāko Welvadex versiju !" & vbCrLf & "Tiek pārtraukta pieslēgšanās šim datubāzes failam!", "Welvadex", MessageBoxButtons.OK, MessageBoxIcon.Error)
131:        Exit Function
        End If

1000:   Using cnArTekosoDB_MultiUserReadWrite_Conn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
1010:       Using cn As New VistaDBCommand("", cnArTekosoDB_MultiUserReadWrite_Conn)
1020:           If Val(GetAtslega("versija")) <= 1 Then
1030:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()
1040:               cn.CommandText = "BEGIN TRANSACTION"
1050:               cn.ExecuteNonQuery()
1060:               cn.CommandText = "UPDATE Atslega SET Vertiba = '2' WHERE Kods = 'versija'"
1070:               cn.ExecuteNonQuery()
1080:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2007.1.2.versiju')"
1090:               cn.ExecuteNonQuery()
1100:               cn.CommandText = "COMMIT TRANSACTION"
1120:               cn.ExecuteNonQuery()
1130:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1140:           End If

1150:           If Val(GetAtslega("versija")) = 2 Then
1160:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()
1170:               cn.CommandText = "BEGIN TRANSACTION"
1180:               cn.ExecuteNonQuery()
1190:               cn.CommandText = "UPDATE Atslega SET Vertiba = '4' WHERE Kods = 'versija'"
1200:               cn.ExecuteNonQuery()
1210:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2008.1.4.versiju')"
1220:               cn.ExecuteNonQuery()
1230:               cn.CommandText = "COMMIT TRANSACTION"
1240:               cn.ExecuteNonQuery()
1250:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1260:           End If

1261:           If Val(GetAtslega("versija")) = 4 Then
1262:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1263:               cn.CommandText = "BEGIN TRANSACTION"
1264:               cn.ExecuteNonQuery()

1265:               cn.CommandText = "UPDATE Atslega SET Vertiba = '6' WHERE Kods = 'versija'"
1266:               cn.ExecuteNonQuery()

1267:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2008.1.6.versiju')"
1268:               cn.ExecuteNonQuery()

1269:               cn.CommandText = "CREATE TABLE Algassaraksts " + _
                "(AlgassarakstsID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "Numurs NVarChar(255), " + _
                "DDSkaits Int, " + _
                "Komentari NVarchar(255), " + _
                "AprMenesis DateTime, " + _
                "IzmMenesis DateTime )"
1270:               cn.ExecuteNonQuery()

1271:               cn.CommandText = "CREATE TABLE Alga " + _
                "(AlgaID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "AlgasSarakstsID Int NOT NULL, " + _
                "KlientsID Int NOT NULL, " + _
                "Faktdiena Decimal, " + _
                "Plandiena Decimal, " + _
                "Faktalgasdiena Decimal, " + _
                "Planalgasdiena Decimal, " + _
                "Faktalgasstunda Decimal, " + _
                "Planalgasstunda Decimal, " + _
                "Piemaksa Decimal, " + _
                "Piemaksanakts Decimal, " + _
                "Piemaksavirsst Decimal, " + _
                "Atvalin Decimal, " + _
                "Slimiba Decimal, " + _
                "Neapliekmin Decimal, " + _
                "Neapliekinval Decimal, " + _
                "Neapliekapg Decimal, " + _
                "Socnemlikme Decimal, " + _
                "Socdevlikme Decimal, " + _
                "Socnem Decimal, " + _
                "Socdev Decimal, " + _
                "Iin Decimal, " + _
                "Atvilkumi Decimal, " + _
                "Avanss Decimal, " + _
                "Neapliekien Decimal, " + _
                "Iinlikme Decimal, " + _
                "Neapliekpolrep Decimal, " + _
                "Neaplieknacpretkd Decimal, " + _
                "Attaisnotieizdev Decimal, " + _
                "Iempensijuf Decimal, " + _
                "Neapliekiempensijuf Decimal, " + _
                "Citiienakumi Decimal " + _
                ")"
1272:               cn.ExecuteNonQuery()

1273:               cn.CommandText = "ALTER TABLE KlientaNotikums " + _
                " ADD KlientaNotikumaDatumsBeigas DateTime, " + _
                " KlientaNotikumaSumma Decimal, " + _
                " KlientaNotikumaDokuments NVarchar(255), " + _
                " KlientaNotikumaDokumentsNr NVarchar(255)"
1274:               cn.ExecuteNonQuery()

1275:               cn.CommandText = " UPDATE KlientaNotikums SET" + _
                " KlientaNotikumaDokuments = '', " + _
                " KlientaNotikumaDokumentsNr = '', " + _
                " KlientaNotikumaSumma = 0, " + _
                " KlientaNotikumaDatumsBeigas = '2008-02-12 16:00:00'"
1276:               cn.ExecuteNonQuery()

1277:               cn.CommandText = "COMMIT TRANSACTION"
1278:               cn.ExecuteNonQuery()
1279:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1280:           End If

1281:           If Val(GetAtslega("versija")) = 6 Then
1282:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1283:               cn.CommandText = "BEGIN TRANSACTION"
1284:               cn.ExecuteNonQuery()

1285:               cn.CommandText = "UPDATE Atslega SET Vertiba = '8' WHERE Kods = 'versija'"
1286:               cn.ExecuteNonQuery()

1287:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2008.1.8.versiju')"
1288:               cn.ExecuteNonQuery()

1289:               cn.CommandText = "DROP TABLE Alga"
1290:               cn.ExecuteNonQuery()
1291:               cn.CommandText = "CREATE TABLE Alga (AlgaID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, AlgasSarakstsID Int NOT NULL, KlientsID Int NOT NULL, Faktdiena Decimal, Plandiena Decimal, Faktalgasdiena Decimal, Planalgasdiena Decimal, Faktalgasstunda Decimal, Planalgasstunda Decimal, Piemaksa Decimal, Piemaksanakts Decimal, Piemaksavirsst Decimal, Atvalin Decimal, Slimiba Decimal, Neapliekmin Decimal, Neapliekinval Decimal, Neapliekapg Decimal, Socnemlikme Decimal, Socdevlikme Decimal, Socnem Decimal, Socdev Decimal, Iin Decimal, Atvilkumi Decimal, Avanss Decimal, Neapliekien Decimal, Iinlikme Decimal, Neapliekpolrep Decimal, Neaplieknacpretkd Decimal, Attaisnotieizdev Decimal, Iempensijuf Decimal, Neapliekiempensijuf Decimal, Citiienakumi Decimal, Faktstunda Decimal )"
1292:               cn.ExecuteNonQuery()
1293:               cn.CommandText = " UPDATE Alga SET Faktstunda = 0 "
1294:               cn.ExecuteNonQuery()

1295:               cn.CommandText = "COMMIT TRANSACTION"
1296:               cn.ExecuteNonQuery()
1297:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1298:           End If

1300:           If Val(GetAtslega("versija")) = 8 Then
1301:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1302:               cn.CommandText = "BEGIN TRANSACTION"
1303:               cn.ExecuteNonQuery()

1304:               cn.CommandText = "UPDATE Atslega SET Vertiba = '9' WHERE Kods = 'versija'"
1305:               cn.ExecuteNonQuery()

1306:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2008.2.9.versiju')"
1307:               cn.ExecuteNonQuery()

1308:               cn.CommandText = "COMMIT TRANSACTION"
1309:               cn.ExecuteNonQuery()
1310:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1311:           End If

1320:           If Val(GetAtslega("versija")) = 9 Then '2008.2.10.versija
1321:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1322:               cn.CommandText = "BEGIN TRANSACTION"
1323:               cn.ExecuteNonQuery()

1324:               cn.CommandText = "UPDATE Atslega SET Vertiba = '10' WHERE Kods = 'versija'"
1325:               cn.ExecuteNonQuery()

1326:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2008.2.10.versiju')"
1327:               cn.ExecuteNonQuery()

1328:               cn.CommandText = "COMMIT TRANSACTION"
1329:               cn.ExecuteNonQuery()
1330:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()

1331:           End If

1340:           If Val(GetAtslega("versija")) = 10 Then

1342:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1343:               cn.CommandText = "BEGIN TRANSACTION"
1344:               cn.ExecuteNonQuery()

1345:               cn.CommandText = "UPDATE Atslega SET Vertiba = '11' WHERE Kods = 'versija'"
1346:               cn.ExecuteNonQuery()

1347:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2008.3.11.versiju')"
1348:               cn.ExecuteNonQuery()

1349:               cn.CommandText = "CREATE TABLE PLgrupa " + _
                "(PLgrupaID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "PLgrupakods NVarchar(255) NOT NULL, " + _
                "PLgrupanosaukums NVarchar(255) NOT NULL)"
1350:               cn.ExecuteNonQuery()

1351:               cn.CommandText = "CREATE TABLE PLsaraksts " + _
                "(PLsarakstsID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "PLgrupaID Int NOT NULL, " + _
                "PLstrukturvienibaID Int NOT NULL, " + _
                "PLklientsID Int NOT NULL, " + _
                "PLinvnr NVarchar(255) NOT NULL, " + _
                "PLkartnr NVarchar(255) NOT NULL, " + _
                "PLnosaukums NVarchar(255) NOT NULL, " + _
                "PLsakdatums DateTime NOT NULL, " + _
                "PLsakdokuments NVarchar(255) NOT NULL, " + _
                "PLfinnoliet Decimal NOT NULL, " + _
                "PLnodnoliet Decimal NOT NULL " + _
                ")"
1352:               cn.ExecuteNonQuery()

1353:               cn.CommandText = "CREATE TABLE PLdati " + _
                "(PLdatiID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "PLsarakstsID Int NOT NULL, " + _
                "PLdatikods Int NOT NULL, " + _
                "PLdatidatums DateTime NOT NULL, " + _
                "PLsumplus Decimal NOT NULL, " + _
                "PLsumminus Decimal NOT NULL, " + _
                "PLpiezime NVarchar(255) NOT NULL " + _
                ")"
1354:               cn.ExecuteNonQuery()

1355:               cn.CommandText = "COMMIT TRANSACTION"
1356:               cn.ExecuteNonQuery()
1357:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()

1358:           End If

1359:           If Val(GetAtslega("versija")) = 11 Then

1360:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1361:               cn.CommandText = "BEGIN TRANSACTION"
1362:               cn.ExecuteNonQuery()

1363:               cn.CommandText = "UPDATE Atslega SET Vertiba = '12' WHERE Kods = 'versija'"
1364:               cn.ExecuteNonQuery()

1365:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2008.3.12.versiju')"
1366:               cn.ExecuteNonQuery()

1367:               cn.CommandText = "CREATE TABLE Hronopaligs " + _
                "(HronoPaligsID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "HronoID Int NOT NULL, " + _
                "Dokumentaveids Int NOT NULL, " + _
                "Kasepielikums NVarchar(255) NOT NULL, " + _
                "Fadr NVarchar(255) NOT NULL, " + _
                "Kadr NVarchar(255) NOT NULL, " + _
                "Apmaksasveids NVarchar(255) NOT NULL, " + _
                "Izdrukasveids Int NOT NULL, " + _
                "TransportsklientsID Int NOT NULL, " + _
                "Automarka NVarchar(255) NOT NULL, " + _
                "Soferis NVarchar(255) NOT NULL, " + _
                "Darijumaapraksts NVarchar(255) NOT NULL, " + _
                "DRN NVarchar(255) NOT NULL, " + _
                "Iepakojums NVarchar(255) NOT NULL, " + _
                "ProjektsID NVarchar(255) NOT NULL, " + _
                "AgentsID Int NOT NULL )"

1368:               cn.ExecuteNonQuery()

1369:               cn.CommandText = "COMMIT TRANSACTION"
1370:               cn.ExecuteNonQuery()
1371:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()

1372:           End If

1373:           If Val(GetAtslega("versija")) = 12 Then
1374:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1375:               cn.CommandText = "BEGIN TRANSACTION"
1376:               cn.ExecuteNonQuery()
1377:               cn.CommandText = "UPDATE Atslega SET Vertiba = '13' WHERE Kods = 'versija'"
1378:               cn.ExecuteNonQuery()
1379:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2008.3.13.versiju')"
1380:               cn.ExecuteNonQuery()
1381:               cn.CommandText = "COMMIT TRANSACTION"
1382:               cn.ExecuteNonQuery()
1383:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()

1384:           End If

1385:           If Val(GetAtslega("versija")) = 13 Then
1386:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1387:               cn.CommandText = "BEGIN TRANSACTION"
1388:               cn.ExecuteNonQuery()
1389:               cn.CommandText = "UPDATE Atslega SET Vertiba = '14' WHERE Kods = 'versija'"
1390:               cn.ExecuteNonQuery()
1391:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2008.3.14.versiju')"
1392:               cn.ExecuteNonQuery()
1393:               cn.CommandText = "COMMIT TRANSACTION"
1394:               cn.ExecuteNonQuery()
1395:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()

1396:           End If

1397:           If Val(GetAtslega("versija")) = 14 Then
1398:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1399:               cn.CommandText = "BEGIN TRANSACTION"
1400:               cn.ExecuteNonQuery()
1401:               cn.CommandText = "UPDATE Atslega SET Vertiba = '15' WHERE Kods = 'versija'"
1402:               cn.ExecuteNonQuery()
1403:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2009.1.15.versiju')"
1404:               cn.ExecuteNonQuery()
1405:               cn.CommandText = "COMMIT TRANSACTION"
1406:               cn.ExecuteNonQuery()
1407:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()

1408:           End If

1410:           If Val(GetAtslega("versija")) = 15 Then
1411:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1412:               cn.CommandText = "BEGIN TRANSACTION"
1413:               cn.ExecuteNonQuery()
1414:               cn.CommandText = "UPDATE Atslega SET Vertiba = '16' WHERE Kods = 'versija'"
1415:               cn.ExecuteNonQuery()
1416:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2009.1.16.versiju')"
1417:               cn.ExecuteNonQuery()
1418:               cn.CommandText = "COMMIT TRANSACTION"
1419:               cn.ExecuteNonQuery()
1420:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()

1421:           End If

1422:
1423:           If Val(GetAtslega("versija")) = 16 Then
1424:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1425:               cn.CommandText = "BEGIN TRANSACTION"
1426:               cn.ExecuteNonQuery()
1427:               cn.CommandText = "UPDATE Atslega SET Vertiba = '18' WHERE Kods = 'versija'"
1428:               cn.ExecuteNonQuery()
1429:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2009.2.18.versiju')"
1430:               cn.ExecuteNonQuery()
1431:               cn.CommandText = "CREATE TABLE Darbatabelessaraksts " + _
                "(DarbatabelessarakstsID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "DTSNumurs NVarchar(255) NOT NULL, " + _
                "DTSKomentari NVarchar(255) NOT NULL, " + _
                "DTSAprMenesis DateTime NOT NULL )"
1432:               cn.ExecuteNonQuery()
1433:               cn.CommandText = "CREATE TABLE Darbatabele " + _
                "(DarbatabeleID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "DarbatabelessarakstsID Int NOT NULL, " + _
                "DTNumurs NVarchar(255) NOT NULL, " + _
                "DTKlientsID Int NOT NULL, " + _
                "D1 NVarchar(2) NOT NULL, " + _
                "D2 NVarchar(2) NOT NULL, " + _
                "D3 NVarchar(2) NOT NULL, " + _
                "D4 NVarchar(2) NOT NULL, " + _
                "D5 NVarchar(2) NOT NULL, " + _
                "D6 NVarchar(2) NOT NULL, " + _
                "D7 NVarchar(2) NOT NULL, " + _
                "D8 NVarchar(2) NOT NULL, " + _
                "D9 NVarchar(2) NOT NULL, " + _
                "D10 NVarchar(2) NOT NULL, " + _
                "D11 NVarchar(2) NOT NULL, " + _
                "D12 NVarchar(2) NOT NULL, " + _
                "D13 NVarchar(2) NOT NULL, " + _
                "D14 NVarchar(2) NOT NULL, " + _
                "D15 NVarchar(2) NOT NULL, " + _
                "D16 NVarchar(2) NOT NULL, " + _
                "D17 NVarchar(2) NOT NULL, " + _
                "D18 NVarchar(2) NOT NULL, " + _
                "D19 NVarchar(2) NOT NULL, " + _
                "D20 NVarchar(2) NOT NULL, " + _
                "D21 NVarchar(2) NOT NULL, " + _
                "D22 NVarchar(2) NOT NULL, " + _
                "D23 NVarchar(2) NOT NULL, " + _
                "D24 NVarchar(2) NOT NULL, " + _
                "D25 NVarchar(2) NOT NULL, " + _
                "D26 NVarchar(2) NOT NULL, " + _
                "D27 NVarchar(2) NOT NULL, " + _
                "D28 NVarchar(2) NOT NULL, " + _
                "D29 NVarchar(2) NOT NULL, " + _
                "D30 NVarchar(2) NOT NULL, " + _
                "D31 NVarchar(2) NOT NULL, " + _
                "DTTips1 Int NOT NULL, " + _
                "DTTips2 Int NOT NULL )"
1434:               cn.ExecuteNonQuery()
1435:               cn.CommandText = "COMMIT TRANSACTION"
1436:               cn.ExecuteNonQuery()
1437:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1438:           End If

1440:           If Val(GetAtslega("versija")) = 18 Then
1441:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1442:               cn.CommandText = "BEGIN TRANSACTION"
1443:               cn.ExecuteNonQuery()
1444:               cn.CommandText = "UPDATE Atslega SET Vertiba = '19' WHERE Kods = 'versija'"
1445:               cn.ExecuteNonQuery()
1446:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2009.2.19.versiju')"
1447:               cn.ExecuteNonQuery()
1448:               cn.CommandText = "COMMIT TRANSACTION"
1449:               cn.ExecuteNonQuery()
1450:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1451:           End If

1460:           If Val(GetAtslega("versija")) = 19 Then
1461:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1462:               cn.CommandText = "BEGIN TRANSACTION"
1463:               cn.ExecuteNonQuery()
1464:               cn.CommandText = "UPDATE Atslega SET Vertiba = '20' WHERE Kods = 'versija'"
1465:               cn.ExecuteNonQuery()
1466:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2009.2.20.versiju')"
1467:               cn.ExecuteNonQuery()
1468:               cn.CommandText = "COMMIT TRANSACTION"
1469:               cn.ExecuteNonQuery()
1470:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1471:           End If

1472:           If Val(GetAtslega("versija")) = 20 Then
1473:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1474:               cn.CommandText = "BEGIN TRANSACTION"
1475:               cn.ExecuteNonQuery()
1476:               cn.CommandText = "UPDATE Atslega SET Vertiba = '23' WHERE Kods = 'versija'"
1477:               cn.ExecuteNonQuery()
1478:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2010.1.23.versiju')"
1479:               cn.ExecuteNonQuery()
1480:               cn.CommandText = "ALTER TABLE HronoGram " + _
                " ADD Teksts NVarchar(255), " + _
                " Vieniba NVarchar(255), " + _
                " Daudzums Decimal, " + _
                " Cena Decimal, " + _
                " PVNlikme Int, " + _
                " Tips Int"
1481:               cn.ExecuteNonQuery()
1482:               cn.CommandText = " UPDATE HronoGram SET" + _
                " Teksts = ' ', " + _
                " Vieniba = ' ', " + _
                " Daudzums = 0, " + _
                " Cena = 0, " + _
                " PVNlikme = -1, " + _
                " Tips = 0"
1483:               cn.ExecuteNonQuery()
1484:               cn.CommandText = "COMMIT TRANSACTION"
1485:               cn.ExecuteNonQuery()
1486:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1487:           End If

1490:           If Val(GetAtslega("versija")) = 23 Then
1491:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1492:               cn.CommandText = "BEGIN TRANSACTION"
1493:               cn.ExecuteNonQuery()
1494:               cn.CommandText = "UPDATE Atslega SET Vertiba = '24' WHERE Kods = 'versija'"
1495:               cn.ExecuteNonQuery()
1496:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2010.1.24.versiju')"
1497:               cn.ExecuteNonQuery()
1498:               cn.CommandText = "COMMIT TRANSACTION"
1499:               cn.ExecuteNonQuery()
1500:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1501:           End If

1502:           If Val(GetAtslega("versija")) = 24 Then
1503:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1504:               cn.CommandText = "BEGIN TRANSACTION"
1505:               cn.ExecuteNonQuery()
1506:               cn.CommandText = "UPDATE Atslega SET Vertiba = '25' WHERE Kods = 'versija'"
1507:               cn.ExecuteNonQuery()
1508:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2010.2.25.versiju')"
1509:               cn.ExecuteNonQuery()
1510:               cn.CommandText = "ALTER TABLE Darbatabelessaraksts ADD Izversts Int"
1511:               cn.ExecuteNonQuery()
1512:               cn.CommandText = "UPDATE Darbatabelessaraksts SET Izversts = 0"
1513:               cn.ExecuteNonQuery()

1514:               cn.CommandText = "sp_rename 'Darbatabelessaraksts.DTSNumurs', 'Numurs', 'COLUMN'"
1515:               cn.ExecuteNonQuery()
1516:               cn.CommandText = "sp_rename 'Darbatabelessaraksts.DTSKomentari', 'Komentari', 'COLUMN'"
1517:               cn.ExecuteNonQuery()
1518:               cn.CommandText = "sp_rename 'Darbatabelessaraksts.DTSAprMenesis', 'AprMenesis', 'COLUMN'"
1519:               cn.ExecuteNonQuery()
1520:               cn.CommandText = "sp_rename 'Darbatabele.DTNumurs', 'Numurs', 'COLUMN'"
1521:               cn.ExecuteNonQuery()
1522:               cn.CommandText = "sp_rename 'Darbatabele.DTKlientsID', 'KlientsID', 'COLUMN'"
1523:               cn.ExecuteNonQuery()
1524:               cn.CommandText = "sp_rename 'Darbatabele.DTTips1', 'Tips1', 'COLUMN'"
1525:               cn.ExecuteNonQuery()
1526:               cn.CommandText = "sp_rename 'Darbatabele.DTTips2', 'Tips2', 'COLUMN'"
1527:               cn.ExecuteNonQuery()


1528:               cn.CommandText = "COMMIT TRANSACTION"
1529:               cn.ExecuteNonQuery()
1530:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1531:           End If

1533:           If Val(GetAtslega("versija")) = 25 Then
1534:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1535:               cn.CommandText = "BEGIN TRANSACTION"
1536:               cn.ExecuteNonQuery()
1537:               cn.CommandText = "UPDATE Atslega SET Vertiba = '26' WHERE Kods = 'versija'"
1538:               cn.ExecuteNonQuery()
1539:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2010.2.26.versiju')"
1540:               cn.ExecuteNonQuery()


1541:               cn.CommandText = "COMMIT TRANSACTION"
1542:               cn.ExecuteNonQuery()
1543:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1544:           End If

1550:           If Val(GetAtslega("versija")) = 26 Then
1551:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1552:               cn.CommandText = "BEGIN TRANSACTION"
1553:               cn.ExecuteNonQuery()
1554:               cn.CommandText = "UPDATE Atslega SET Vertiba = '29' WHERE Kods = 'versija'"
1555:               cn.ExecuteNonQuery()
1556:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2011.1.29.versiju')"
1557:               cn.ExecuteNonQuery()
                'Mantotā PVN režīma numurs ir mainīts PVN režīmu izvēlnē, tāpēc kods paaugstinājās par vienu ciparu,
                'tāpēc no kodiem 140 uz 141
1558:               cn.CommandText = "UPDATE Hronogram SET PVNRezims = 141 WHERE PVNRezims = 140"
1559:               cn.ExecuteNonQuery()

1560:               cn.CommandText = "COMMIT TRANSACTION"
1561:               cn.ExecuteNonQuery()
1562:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1563:           End If

1565:           If Val(GetAtslega("versija")) = 29 Then
1566:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1567:               cn.CommandText = "BEGIN TRANSACTION"
1568:               cn.ExecuteNonQuery()
1569:               cn.CommandText = "UPDATE Atslega SET Vertiba = '30' WHERE Kods = 'versija'"
1570:               cn.ExecuteNonQuery()
1571:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2011.1.30.versiju')"
1572:               cn.ExecuteNonQuery()
1573:               cn.CommandText = "COMMIT TRANSACTION"
1574:               cn.ExecuteNonQuery()
1575:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1576:           End If

1577:           If Val(GetAtslega("versija")) = 30 Then
1578:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1579:               cn.CommandText = "BEGIN TRANSACTION"
1580:               cn.ExecuteNonQuery()
1581:               cn.CommandText = "UPDATE Atslega SET Vertiba = '31' WHERE Kods = 'versija'"
1582:               cn.ExecuteNonQuery()
1583:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2011.2.31.versiju')"
1584:               cn.ExecuteNonQuery()

1585:               cn.CommandText = "ALTER TABLE Hrono ADD DokTipsSadalijums Int, Valuta NVarchar(3)"
1586:               cn.ExecuteNonQuery()
1587:               cn.CommandText = "UPDATE Hrono SET DokTipsSadalijums = 0, Valuta = 'LVL'"
1588:               cn.ExecuteNonQuery()
1589:               cn.CommandText = "ALTER TABLE [Hrono] ALTER COLUMN [DokTipsSadalijums] Int NOT NULL"
1590:               cn.ExecuteNonQuery()
1591:               cn.CommandText = "ALTER TABLE [Hrono] ALTER COLUMN [Valuta] NVarchar(3) NOT NULL"
1592:               cn.ExecuteNonQuery()

1593:               cn.CommandText = "ALTER TABLE HronoGram ADD SummaValutaa Decimal"
1594:               cn.ExecuteNonQuery()
1595:               cn.CommandText = "UPDATE HronoGram SET SummaValutaa = Summa"
1596:               cn.ExecuteNonQuery()
1597:               cn.CommandText = "ALTER TABLE [HronoGram] ALTER COLUMN [SummaValutaa] Decimal NOT NULL"
1598:               cn.ExecuteNonQuery()


                '2011.02.05
1600:               cn.CommandText = "CREATE TABLE Konti " + _
                "(KontiID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "DokTips Integer NOT NULL, " + _
                "DokTipsSadalijums Integer NOT NULL, " + _
                "Nosaukums NVarchar(255) NOT NULL " + _
                ")"
1601:               cn.ExecuteNonQuery()

1602:               cn.CommandText = "INSERT INTO Konti (DokTips, DokTipsSadalijums, Nosaukums) VALUES (1,0,'Kase 1')"
1603:               cn.ExecuteNonQuery()
1604:               cn.CommandText = "INSERT INTO Konti (DokTips, DokTipsSadalijums, Nosaukums) VALUES (2,0,'Banka 1')"
1605:               cn.ExecuteNonQuery()
1606:               cn.CommandText = "INSERT INTO Konti (DokTips, DokTipsSadalijums, Nosaukums) VALUES (3,0,'Citi līdzekļi')"
1607:               cn.ExecuteNonQuery()

1608:               cn.CommandText = "COMMIT TRANSACTION"
1609:               cn.ExecuteNonQuery()


1610:               For i = 2004 To Now.Year
1611:                   cn.CommandText = "INSERT INTO Atslega (Kods,Vertiba) VALUES ('atlikums-" & CStr(i) & "-1-0','" & Val(GetAtslega("KaseK" & CStr(i))) & "')"
1612:                   cn.ExecuteNonQuery()
1613:                   cn.CommandText = "INSERT INTO Atslega (Kods,Vertiba) VALUES ('atlikums-" & CStr(i) & "-2-0','" & Val(GetAtslega("BankaK" & CStr(i))) & "')"
1614:                   cn.ExecuteNonQuery()
1615:                   cn.CommandText = "INSERT INTO Atslega (Kods,Vertiba) VALUES ('atlikums-" & CStr(i) & "-3-0','" & Val(GetAtslega("CitsK" & CStr(i))) & "')"
1616:                   cn.ExecuteNonQuery()
1617:               Next

1618:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1619:           End If

1620:           If Val(GetAtslega("versija")) = 31 Then
1621:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1622:               cn.CommandText = "BEGIN TRANSACTION"
1623:               cn.ExecuteNonQuery()
1624:               cn.CommandText = "UPDATE Atslega SET Vertiba = '32' WHERE Kods = 'versija'"
1625:               cn.ExecuteNonQuery()
1626:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2011.2.32.versiju')"
1627:               cn.ExecuteNonQuery()
1628:               cn.CommandText = "COMMIT TRANSACTION"
1629:               cn.ExecuteNonQuery()
1630:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1631:           End If

1632:
1633:           If Val(GetAtslega("versija")) = 32 Then   '2012.07.19
1634:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1635:               cn.CommandText = "BEGIN TRANSACTION"
1636:               cn.ExecuteNonQuery()
1637:               cn.CommandText = "UPDATE Atslega SET Vertiba = '33' WHERE Kods = 'versija'"
1638:               cn.ExecuteNonQuery()
1639:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2012.1.33.versiju')"
1640:               cn.ExecuteNonQuery()

1641:               cn.CommandText = "ALTER TABLE Konti ADD Valuta NVarchar(3)"
1642:               cn.ExecuteNonQuery()
1643:               cn.CommandText = "UPDATE Konti SET Valuta = 'LVL'"
1644:               cn.ExecuteNonQuery()

1647:               cn.CommandText = "ALTER TABLE [Konti] ALTER COLUMN [Valuta] NVarchar(3) NOT NULL"
1648:               cn.ExecuteNonQuery()


1649:               cn.CommandText = "COMMIT TRANSACTION"
1650:               cn.ExecuteNonQuery()
1651:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1652:           End If

            '2012.07.18
1653:           If Val(GetAtslega("versija")) = 33 Then
1654:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1655:               cn.CommandText = "BEGIN TRANSACTION"
1656:               cn.ExecuteNonQuery()
1657:               cn.CommandText = "UPDATE Atslega SET Vertiba = '34' WHERE Kods = 'versija'"
1658:               cn.ExecuteNonQuery()
1659:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2012.1.34.versiju')"
1660:               cn.ExecuteNonQuery()
1661:               cn.CommandText = "COMMIT TRANSACTION"
1662:               cn.ExecuteNonQuery()
1663:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1664:           End If


1665:           If Val(GetAtslega("versija")) = 34 Then
1666:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1667:               cn.CommandText = "BEGIN TRANSACTION"
1668:               cn.ExecuteNonQuery()
1669:               cn.CommandText = "UPDATE Atslega SET Vertiba = '35' WHERE Kods = 'versija'"
1670:               cn.ExecuteNonQuery()
1671:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2012.2.35.versiju')"
1672:               cn.ExecuteNonQuery()
1673:               cn.CommandText = "COMMIT TRANSACTION"
1674:               cn.ExecuteNonQuery()
1675:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1676:           End If

1677:           If Val(GetAtslega("versija")) = 35 Then
1678:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1679:               cn.CommandText = "BEGIN TRANSACTION"
1680:               cn.ExecuteNonQuery()
1681:               cn.CommandText = "UPDATE Atslega SET Vertiba = '36' WHERE Kods = 'versija'"
1682:               cn.ExecuteNonQuery()
1683:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2012.2.36.versiju')"
1684:               cn.ExecuteNonQuery()
1685:               cn.CommandText = "COMMIT TRANSACTION"
1686:               cn.ExecuteNonQuery()
1687:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1688:           End If

1690:           If Val(GetAtslega("versija")) = 36 Then
1691:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1692:               cn.CommandText = "BEGIN TRANSACTION"
1693:               cn.ExecuteNonQuery()
1694:               cn.CommandText = "UPDATE Atslega SET Vertiba = '39' WHERE Kods = 'versija'"
1695:               cn.ExecuteNonQuery()
1696:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2013.1.39.versiju')"
1697:               cn.ExecuteNonQuery()
1698:               cn.CommandText = "COMMIT TRANSACTION"
1699:               cn.ExecuteNonQuery()
1700:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1701:           End If

1702:           If Val(GetAtslega("versija")) = 39 Then
1703:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1704:               cn.CommandText = "BEGIN TRANSACTION"
1705:               cn.ExecuteNonQuery()
1706:               cn.CommandText = "UPDATE Atslega SET Vertiba = '40' WHERE Kods = 'versija'"
1707:               cn.ExecuteNonQuery()
1708:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2013.1.40.versiju')"
1709:               cn.ExecuteNonQuery()
1710:               cn.CommandText = "COMMIT TRANSACTION"
1711:               cn.ExecuteNonQuery()
1712:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1713:           End If

            'activerepots 6.0 - lai var manedzeret kr daudz lielakus kluda log failus
1715:           If Val(GetAtslega("versija")) = 40 Then
1716:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1717:               cn.CommandText = "BEGIN TRANSACTION"
1718:               cn.ExecuteNonQuery()

1719:               File.Delete(DatubazeMape() & "\Welvadex.log")

                'Taisam  2013.03.04
1720:               SetAtslega("BilancesValuta", "LVL")
1721:               SetAtslega("BilancesValuta_1", "LVL")

1722:               cn.CommandText = "UPDATE Atslega SET Vertiba = '42' WHERE Kods = 'versija'"
1723:               cn.ExecuteNonQuery()
1724:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2013.1.42.versiju')"
1725:               cn.ExecuteNonQuery()
1726:               cn.CommandText = "COMMIT TRANSACTION"
1727:               cn.ExecuteNonQuery()
1728:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1729:           End If


1730:           If Val(GetAtslega("versija")) = 42 Then
1731:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1732:               cn.CommandText = "BEGIN TRANSACTION"
1733:               cn.ExecuteNonQuery()

1737:               cn.CommandText = "UPDATE Atslega SET Vertiba = '43' WHERE Kods = 'versija'"
1738:               cn.ExecuteNonQuery()
1739:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2013.2.43.versiju')"
1740:               cn.ExecuteNonQuery()
1741:               cn.CommandText = "COMMIT TRANSACTION"
1742:               cn.ExecuteNonQuery()
1743:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1744:           End If

1745:           If Val(GetAtslega("versija")) = 43 Then
1746:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1747:               cn.CommandText = "BEGIN TRANSACTION"
1748:               cn.ExecuteNonQuery()
1749:               cn.CommandText = "UPDATE Atslega SET Vertiba = '44' WHERE Kods = 'versija'"
1750:               cn.ExecuteNonQuery()
1751:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2013.2.44.versiju')"
1752:               cn.ExecuteNonQuery()
1753:               cn.CommandText = "COMMIT TRANSACTION"
1754:               cn.ExecuteNonQuery()
1755:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1756:           End If

1757:           If Val(GetAtslega("versija")) = 44 Then
1758:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1759:               cn.CommandText = "BEGIN TRANSACTION"
1760:               cn.ExecuteNonQuery()
1761:               cn.CommandText = "UPDATE Atslega SET Vertiba = '46' WHERE Kods = 'versija'"
1762:               cn.ExecuteNonQuery()
1763:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2013.2.46.versiju')"
1764:               cn.ExecuteNonQuery()
1765:               cn.CommandText = "COMMIT TRANSACTION"
1766:               cn.ExecuteNonQuery()
1767:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1768:           End If

            'id01 2013.11.03
1769:
            'latvizacija nevar uzstadit iespejas 9.12.03.2012
1770:           If Val(GetAtslega("versija")) = 46 Then
1771:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1772:               cn.CommandText = "BEGIN TRANSACTION"
1773:               cn.ExecuteNonQuery()
1774:               cn.CommandText = "UPDATE Atslega SET Vertiba = '48' WHERE Kods = 'versija'"
1775:               cn.ExecuteNonQuery()
1776:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2013.2.48.versiju')"
1777:               cn.ExecuteNonQuery()
1778:               cn.CommandText = "COMMIT TRANSACTION"
1779:               cn.ExecuteNonQuery()
1780:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1781:           End If

1782:
1783:           If Val(GetAtslega("versija")) = 48 Then
1784:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1785:               cn.CommandText = "BEGIN TRANSACTION"
1786:               cn.ExecuteNonQuery()
1787:               cn.CommandText = "UPDATE Atslega SET Vertiba = '50' WHERE Kods = 'versija'"
1788:               cn.ExecuteNonQuery()
1789:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2013.2.50.versiju')"
1790:               cn.ExecuteNonQuery()
1791:               cn.CommandText = "COMMIT TRANSACTION"
1792:               cn.ExecuteNonQuery()
1793:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1794:           End If

1795:
1796:           If Val(GetAtslega("versija")) = 50 Then
1797:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1798:               cn.CommandText = "BEGIN TRANSACTION"
1799:               cn.ExecuteNonQuery()

1800:               cn.CommandText = "CREATE TABLE AC " + _
                "(ACID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "SDatums Date NOT NULL, " + _
                "BDatums Date NOT NULL, " + _
                "Numurs NVarchar(255) NOT NULL, " + _
                "PersonalID Int NOT NULL, " + _
                "Auto NVarchar(255) NOT NULL, " + _
                "AutoNr NVarchar(55) NOT NULL, " + _
                "Sakumskm Decimal NOT NULL, " + _
                "Degviela NVarchar(255) NOT NULL, " + _
                "SDegviela DECIMAL NOT NULL, " + _
                "BDegviela DECIMAL NOT NULL, " + _
                "SanDegviela DECIMAL NOT NULL, " + _
                "IzlDegviela DECIMAL NOT NULL, " + _
                "Piezimes NVarchar(255) NOT NULL )"

1810:               cn.ExecuteNonQuery()
1811:               cn.CommandText = "CREATE TABLE ACdetala " + _
                "(ACdetalaID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "ACID Int NOT NULL, " + _
                "Datums Date NOT NULL, " + _
                "Marsruts NVarchar(255) NOT NULL, " + _
                "Pamatojums NVarchar(255) NOT NULL, " + _
                "Km Decimal NOT NULL )"

1812:               cn.ExecuteNonQuery()

1813:               cn.CommandText = "UPDATE Atslega SET Vertiba = '51' WHERE Kods = 'versija'"
1814:               cn.ExecuteNonQuery()
1815:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2014.1.51.versiju')"
1816:               cn.ExecuteNonQuery()
1817:               cn.CommandText = "COMMIT TRANSACTION"
1818:               cn.ExecuteNonQuery()
1819:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1820:           End If

1830:           If Val(GetAtslega("versija")) = 51 Then
1831:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1832:               cn.CommandText = "BEGIN TRANSACTION"
1833:               cn.ExecuteNonQuery()

1834:               cn.CommandText = "UPDATE Atslega SET Vertiba = '52' WHERE Kods = 'versija'"
1835:               cn.ExecuteNonQuery()
1836:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2014.1.52.versiju')"
1837:               cn.ExecuteNonQuery()
1838:               cn.CommandText = "COMMIT TRANSACTION"
1839:               cn.ExecuteNonQuery()
1840:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1841:           End If

1842:           If Val(GetAtslega("versija")) = 52 Then
1843:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1844:               cn.CommandText = "BEGIN TRANSACTION"
1845:               cn.ExecuteNonQuery()

1846:               cn.CommandText = "UPDATE Atslega SET Vertiba = '53' WHERE Kods = 'versija'"
1847:               cn.ExecuteNonQuery()
1848:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2015.1.53.versiju')"
1849:               cn.ExecuteNonQuery()
1850:               cn.CommandText = "COMMIT TRANSACTION"
1851:               cn.ExecuteNonQuery()
1852:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1853:           End If

1854:           If Val(GetAtslega("versija")) = 53 Then
1855:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1856:               cn.CommandText = "BEGIN TRANSACTION"
1857:               cn.ExecuteNonQuery()

1858:               cn.CommandText = "UPDATE Atslega SET Vertiba = '54' WHERE Kods = 'versija'"
1859:               cn.ExecuteNonQuery()
1860:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2015.1.54.versiju')"
1861:               cn.ExecuteNonQuery()
1862:               cn.CommandText = "COMMIT TRANSACTION"
1863:               cn.ExecuteNonQuery()
1864:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1865:           End If

1866:           If Val(GetAtslega("versija")) = 54 Then
1867:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1868:               cn.CommandText = "BEGIN TRANSACTION"
1869:               cn.ExecuteNonQuery()

1870:               cn.CommandText = "UPDATE Atslega SET Vertiba = '55' WHERE Kods = 'versija'"
1871:               cn.ExecuteNonQuery()
1872:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2015.1.55.versiju')"
1873:               cn.ExecuteNonQuery()
1874:               cn.CommandText = "COMMIT TRANSACTION"
1875:               cn.ExecuteNonQuery()
1876:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1877:           End If

1878:           If Val(GetAtslega("versija")) = 55 Then
1879:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1880:               cn.CommandText = "BEGIN TRANSACTION"
1881:               cn.ExecuteNonQuery()

1882:               cn.CommandText = "CREATE INDEX idx_Hrono_DokKlientsID ON Hrono (DokKlientsID)"
1883:               cn.ExecuteNonQuery()
1884:               cn.CommandText = "CREATE INDEX idx_HronoGram_HronoID ON HronoGram (HronoID)"
1885:               cn.ExecuteNonQuery()
1886:               cn.CommandText = "CREATE INDEX idx_Hronopaligs_HronoID ON Hronopaligs (HronoID)"
1887:               cn.ExecuteNonQuery()
1888:               cn.CommandText = "CREATE INDEX idx_Hronopaligs_TransportsklientsID ON Hronopaligs (TransportsklientsID)"
1889:               cn.ExecuteNonQuery()
1890:               cn.CommandText = "CREATE INDEX idx_Hronopaligs_AgentsID ON Hronopaligs (AgentsID)"
1891:               cn.ExecuteNonQuery()

1892:               cn.CommandText = "UPDATE Atslega SET Vertiba = '57' WHERE Kods = 'versija'"
1893:               cn.ExecuteNonQuery()
1894:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2015.1.57.versiju')"
1895:               cn.ExecuteNonQuery()
1896:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāzes adrese:" + Csql(cnArTekosoDB_MultiUserReadWrite_Conn.DataSource) + "')"
1897:               cn.ExecuteNonQuery()

1898:               cn.CommandText = "COMMIT TRANSACTION"
1899:               cn.ExecuteNonQuery()
1900:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1901:           End If
            ' LATVIJA
1902:           If Val(GetAtslega("versija")) = 57 Then
1903:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1904:               cn.CommandText = "BEGIN TRANSACTION"
1905:               cn.ExecuteNonQuery()
1906:               cn.CommandText = "UPDATE Atslega SET Vertiba = '60' WHERE Kods = 'versija'"
1907:               cn.ExecuteNonQuery()
1908:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2015.12.60.versiju')"
1909:               cn.ExecuteNonQuery()
1910:               cn.CommandText = "COMMIT TRANSACTION"
1911:               cn.ExecuteNonQuery()
1912:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1913:           End If

            '2016.12.02
1914:           If Val(GetAtslega("versija")) = 60 Then
1915:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1916:               cn.CommandText = "BEGIN TRANSACTION"
1917:               cn.ExecuteNonQuery()
1918:               cn.CommandText = "UPDATE Atslega SET Vertiba = '61' WHERE Kods = 'versija'"
1919:               cn.ExecuteNonQuery()
1920:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2016.11.61.versiju')"
1921:               cn.ExecuteNonQuery()
1922:               cn.CommandText = "COMMIT TRANSACTION"
1923:               cn.ExecuteNonQuery()
1924:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1925:           End If

1926:           If Val(GetAtslega("versija")) = 61 Then
1927:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1928:               cn.CommandText = "BEGIN TRANSACTION"
1929:               cn.ExecuteNonQuery()
1930:               cn.CommandText = "UPDATE Atslega SET Vertiba = '62' WHERE Kods = 'versija'"
1931:               cn.ExecuteNonQuery()
1932:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2016.11.62.versiju')"
1933:               cn.ExecuteNonQuery()
1934:               cn.CommandText = "COMMIT TRANSACTION"
1935:               cn.ExecuteNonQuery()
1936:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1937:           End If


1938:           If Val(GetAtslega("versija")) = 62 Then
1939:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1940:               cn.CommandText = "BEGIN TRANSACTION"
1941:               cn.ExecuteNonQuery()

1942:               cn.CommandText = "UPDATE HronoGram SET PVNRezims = 481 WHERE PVNRezims = 480"
1943:               cn.ExecuteNonQuery()

1944:               cn.CommandText = "UPDATE HronoGram SET PVNRezims = 350 WHERE PVNRezims = 330"
1945:               cn.ExecuteNonQuery()


1946:               cn.CommandText = "UPDATE Atslega SET Vertiba = '64' WHERE Kods = 'versija'"
1947:               cn.ExecuteNonQuery()
1948:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2016.12.64.versiju')"
1949:               cn.ExecuteNonQuery()
1950:               cn.CommandText = "COMMIT TRANSACTION"
1951:               cn.ExecuteNonQuery()
1952:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1953:           End If


1954:           If Val(GetAtslega("versija")) = 64 Then
1955:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1956:               cn.CommandText = "BEGIN TRANSACTION"
1957:               cn.ExecuteNonQuery()

1958:               cn.CommandText = "UPDATE Atslega SET Vertiba = '66' WHERE Kods = 'versija'"
1959:               cn.ExecuteNonQuery()
1960:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2017.11.66.versiju')"
1961:               cn.ExecuteNonQuery()

1962:               cn.CommandText = "COMMIT TRANSACTION"
1963:               cn.ExecuteNonQuery()
1964:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1965:           End If

            'Zakas
            'PVN420
            'Atskaites-noklusētās vērtības

1966:           If Val(GetAtslega("versija")) = 66 Then
1967:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1968:               cn.CommandText = "BEGIN TRANSACTION"
1969:               cn.ExecuteNonQuery()

1970:               cn.CommandText = "UPDATE Atslega SET Vertiba = '68' WHERE Kods = 'versija'"
1971:               cn.ExecuteNonQuery()
1972:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2017.12.68.versiju')"
1973:               cn.ExecuteNonQuery()

1974:               cn.CommandText = "COMMIT TRANSACTION"
1975:               cn.ExecuteNonQuery()
1976:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
1977:           End If

            'added
            ' Alga
            'izmainas kodā

1980:           If Val(GetAtslega("versija")) = 68 Then
1981:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

1982:               cn.CommandText = "BEGIN TRANSACTION"
1983:               cn.ExecuteNonQuery()

1984:               cn.CommandText = "CREATE TABLE AlgaGramatina " + _
                "(AlgaGramatinaID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "KlientsID Int NOT NULL, " + _
                "DatumsNo Date NOT NULL, " + _
                "DatumsLidz Date Not NULL )"
1985:               cn.ExecuteNonQuery()

                'UI
2882:               cn.CommandText = "CREATE INDEX idx_AlgaGramatina_KlientsID ON AlgaGramatina (KlientsID)"
2883:               cn.ExecuteNonQuery()


5388:               cn.CommandText = "CREATE TABLE AlgaNeapliekMin " + _
                "( AlgaNeapliekMinID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "KlientsID Int Not NULL, " + _
                "DatumsNo Date NOT NULL, " + _
                "DatumsLidz Date Not NULL, " + _
                "AlgaNeapliekMinimums Decimal Not NULL )"
5389:               cn.ExecuteNonQuery()

                'UI
5390:               cn.CommandText = "CREATE INDEX idx_AlgaNeapliekMin_KlientsID ON AlgaNeapliekMin (KlientsID)"
5391:               cn.ExecuteNonQuery()

5400:               cn.CommandText = "CREATE TABLE AlgaVSAOIStatuss " + _
                "( AlgaVSAOIStatussID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " + _
                "KlientsID Int Not NULL, " + _
                "DatumsNo Date NOT NULL, " + _
                "DatumsLidz Date Not NULL, " + _
                "StatussID Int NOT NULL )"
5401:               cn.ExecuteNonQuery()

                'UI
5402:               cn.CommandText = "CREATE INDEX idx_AlgaVSAOIStatuss_KlientsID ON AlgaVSAOIStatuss (KlientsID)"
5403:               cn.ExecuteNonQuery()


5480:               cn.CommandText = "ALTER Table Alga ADD IrIesniegtaAlgasGramatina Int"
5490:               cn.ExecuteNonQuery()

5500:               cn.CommandText = "ALTER Table Alga ADD IrIesniegtsIesniegumsAtbrNo20 Int"
5510:               cn.ExecuteNonQuery()
5520:               cn.CommandText = "ALTER Table Alga ADD AutomatisksAlguNodAprekins Int"
5530:               cn.ExecuteNonQuery()

5535:               cn.CommandText = "ALTER Table KlientaNotikums ADD ValstsKods NVarchar(255)"
5536:               cn.ExecuteNonQuery()
5537:               cn.CommandText = "ALTER Table KlientaNotikums ADD ProfKods NVarchar(255)"
5538:               cn.ExecuteNonQuery()


5540:               cn.CommandText = "UPDATE Atslega Set Vertiba = '70' WHERE Kods = 'versija'"
5550:               cn.ExecuteNonQuery()
5560:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2018.11.70.versiju')"
5570:               cn.ExecuteNonQuery()

5580:               cn.CommandText = "COMMIT TRANSACTION"
5590:               cn.ExecuteNonQuery()
5600:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5610:           End If

            'Hroni-Piegades veida (21-Nr.7-100) labosana
            'aktualizejam dati
5616:           If Val(GetAtslega("versija")) = 70 Then
5617:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5618:               cn.CommandText = "BEGIN TRANSACTION"
5619:               cn.ExecuteNonQuery()

5620:               cn.CommandText = "UPDATE HronoGram SET IenemIzdevTips = 21 WHERE IenemIzdevTips= 29"
5621:               cn.ExecuteNonQuery()

5622:               cn.CommandText = "UPDATE Atslega SET Vertiba = '72' WHERE Kods = 'versija'"
5623:               cn.ExecuteNonQuery()
5624:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2018.11.72.versiju')"
5625:               cn.ExecuteNonQuery()

5626:               cn.CommandText = "COMMIT TRANSACTION"
5627:               cn.ExecuteNonQuery()
5628:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5629:           End If
            'Lauki iekļauti datu ievads un rodas XML


5630:           If Val(GetAtslega("versija")) = 72 Then
5631:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5632:               cn.CommandText = "BEGIN TRANSACTION"
5633:               cn.ExecuteNonQuery()

5634:               cn.CommandText = "UPDATE Atslega SET Vertiba = '74' WHERE Kods = 'versija'"
5635:               cn.ExecuteNonQuery()
5636:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2018.11.74.versiju')"
5637:               cn.ExecuteNonQuery()

5638:               cn.CommandText = "COMMIT TRANSACTION"
5639:               cn.ExecuteNonQuery()
5640:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5641:           End If

5642:           If Val(GetAtslega("versija")) = 74 Then
5643:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5644:               cn.CommandText = "BEGIN TRANSACTION"
5645:               cn.ExecuteNonQuery()

5646:               cn.CommandText = "UPDATE Atslega SET Vertiba = '76' WHERE Kods = 'versija'"
5647:               cn.ExecuteNonQuery()
5648:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2018.11.76.versiju')"
5649:               cn.ExecuteNonQuery()

5650:               cn.CommandText = "COMMIT TRANSACTION"
5651:               cn.ExecuteNonQuery()
5652:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5653:           End If


5654:           If Val(GetAtslega("versija")) = 76 Then
5655:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5656:               cn.CommandText = "BEGIN TRANSACTION"
5657:               cn.ExecuteNonQuery()

5658:               cn.CommandText = "UPDATE Atslega SET Vertiba = '78' WHERE Kods = 'versija'"
5659:               cn.ExecuteNonQuery()
5660:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2018.11.78.versiju')"
5661:               cn.ExecuteNonQuery()

5662:               cn.CommandText = "COMMIT TRANSACTION"
5663:               cn.ExecuteNonQuery()
5664:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5665:           End If

5666:           If Val(GetAtslega("versija")) = 78 Then

5667:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5668:               cn.CommandText = "BEGIN TRANSACTION"
5669:               cn.ExecuteNonQuery()

5670:               cn.CommandText = "UPDATE Atslega SET Vertiba = '80' WHERE Kods = 'versija'"
5671:               cn.ExecuteNonQuery()
5672:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2018.11.80.versiju')"
5673:               cn.ExecuteNonQuery()

5674:               cn.CommandText = "COMMIT TRANSACTION"
5675:               cn.ExecuteNonQuery()
5676:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5677:           End If


5680:           If Val(GetAtslega("versija")) = 80 Then
5681:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5682:               cn.CommandText = "BEGIN TRANSACTION"
5683:               cn.ExecuteNonQuery()

5684:               cn.CommandText = "UPDATE Atslega SET Vertiba = '82' WHERE Kods = 'versija'"
5685:               cn.ExecuteNonQuery()
5686:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2019.11.82.versiju')"
5687:               cn.ExecuteNonQuery()

5688:               cn.CommandText = "COMMIT TRANSACTION"
5689:               cn.ExecuteNonQuery()
5690:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5691:           End If

5692:           If Val(GetAtslega("versija")) = 82 Then
5693:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5694:               cn.CommandText = "BEGIN TRANSACTION"
5695:               cn.ExecuteNonQuery()

5696:               cn.CommandText = "CREATE TABLE KvitsIzlietojums (" & _
                  "KvitsIzlietojumsID Int NOT NULL IDENTITY(1,1) PRIMARY KEY," & _
                  "IesniedzejaVeids NVarchar(1) Not NULL," & _
                  "KvisuVeids NVarchar(1) Not NULL," & _
                  "Grupa NVarchar(1) Not NULL," & _
                  "DatumsReg Date Not NULL, " & _
                  "DatumsIzrakstisanas Date," & _
                  "Serija NVarchar(3) Not NULL," & _
                  "NumursNo Int Not NULL," & _
                  "NumursLidz Int Not NULL," & _
                  "Summa Decimal Not NULL," & _
                  "VardsUzvards NVarchar(250) Not NULL," & _
                  "PersonasKods NVarchar(50) Not NULL," & _
                  "Hash NVarchar(64) Not NULL)"
5697:               cn.ExecuteNonQuery()

5698:               cn.CommandText = "CREATE TABLE KvitsIzlietojumsDetal (" & _
               "KvitsIzlietojumsDetalID Int NOT NULL IDENTITY (1,1) PRIMARY KEY," & _
               "KvitsIzlietojumsID Int Not NULL," & _
               "Pakalpojums NVarchar(250) Not NULL," & _
               "UzGID Int Not NULL," & _
               "Daudzums Decimal Not NULL," & _
               "Cena Decimal Not NULL," & _
               "Vertiba Decimal Not NULL," & _
               "Atlaides Decimal Not NULL," & _
               "PvnLikme Int Not NULL," & _
               "PvnSumma Decimal Not NULL," & _
               "Summa Decimal Not NULL)"
5699:               cn.ExecuteNonQuery()

5700:               cn.CommandText = "UPDATE Atslega SET Vertiba = '84' WHERE Kods = 'versija'"
5701:               cn.ExecuteNonQuery()
5702:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2019.11.84.versiju')"
5703:               cn.ExecuteNonQuery()

5704:               cn.CommandText = "COMMIT TRANSACTION"
5705:               cn.ExecuteNonQuery()
5706:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5707:           End If

5710:           If Val(GetAtslega("versija")) = 84 Then
5711:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5712:               cn.CommandText = "BEGIN TRANSACTION"
5713:               cn.ExecuteNonQuery()

5714:               cn.CommandText = "UPDATE Atslega SET Vertiba = '86' WHERE Kods = 'versija'"
5715:               cn.ExecuteNonQuery()
5716:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2019.11.86.versiju')"
5717:               cn.ExecuteNonQuery()

5718:               cn.CommandText = "COMMIT TRANSACTION"
5719:               cn.ExecuteNonQuery()
5720:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5721:           End If

5722:           If Val(GetAtslega("versija")) = 86 Then
5723:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5724:               cn.CommandText = "BEGIN TRANSACTION"
5725:               cn.ExecuteNonQuery()

5726:               cn.CommandText = "UPDATE Atslega SET Vertiba = '90' WHERE Kods = 'versija'"
5727:               cn.ExecuteNonQuery()
5728:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2020.11.90.versiju')"
5729:               cn.ExecuteNonQuery()

5730:               cn.CommandText = "COMMIT TRANSACTION"
5731:               cn.ExecuteNonQuery()
5732:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5733:           End If

5734:           If Val(GetAtslega("versija")) = 90 Then
5735:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5736:               cn.CommandText = "BEGIN TRANSACTION"
5737:               cn.ExecuteNonQuery()

5738:               cn.CommandText = "UPDATE Atslega SET Vertiba = '92' WHERE Kods = 'versija'"
5739:               cn.ExecuteNonQuery()
5740:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2020.11.92.versiju')"
5741:               cn.ExecuteNonQuery()

5742:               cn.CommandText = "COMMIT TRANSACTION"
5743:               cn.ExecuteNonQuery()
5744:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5745:           End If


5746:           If Val(GetAtslega("versija")) = 92 Then
5747:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5748:               cn.CommandText = "BEGIN TRANSACTION"
5749:               cn.ExecuteNonQuery()

5750:               cn.CommandText = "UPDATE Atslega SET Vertiba = '94' WHERE Kods = 'versija'"
5751:               cn.ExecuteNonQuery()
5752:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2020.11.94.versiju')"
5753:               cn.ExecuteNonQuery()

5754:               cn.CommandText = "COMMIT TRANSACTION"
5755:               cn.ExecuteNonQuery()
5756:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5757:           End If
5758:           If Val(GetAtslega("versija")) = 94 Then
5759:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5760:               cn.CommandText = "BEGIN TRANSACTION"
5761:               cn.ExecuteNonQuery()

5762:               cn.CommandText = "UPDATE Atslega SET Vertiba = '96' WHERE Kods = 'versija'"
5763:               cn.ExecuteNonQuery()
5764:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2020.11.96.versiju')"
5765:               cn.ExecuteNonQuery()

5766:               cn.CommandText = "COMMIT TRANSACTION"
5767:               cn.ExecuteNonQuery()
5768:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5769:           End If

5770:           If Val(GetAtslega("versija")) = 96 Then
5771:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5772:               cn.CommandText = "BEGIN TRANSACTION"
5773:               cn.ExecuteNonQuery()

5774:               cn.CommandText = "UPDATE Atslega SET Vertiba = '98' WHERE Kods = 'versija'"
5775:               cn.ExecuteNonQuery()
5776:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2020.11.98.versiju')"
5777:               cn.ExecuteNonQuery()

5778:               cn.CommandText = "COMMIT TRANSACTION"
5779:               cn.ExecuteNonQuery()
5780:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5781:           End If

5782:           If Val(GetAtslega("versija")) = 98 Then
5783:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5784:               cn.CommandText = "BEGIN TRANSACTION"
5785:               cn.ExecuteNonQuery()

5786:               cn.CommandText = "UPDATE Atslega SET Vertiba = '100' WHERE Kods = 'versija'"
5787:               cn.ExecuteNonQuery()
5788:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2020.11.100.versiju')"
5789:               cn.ExecuteNonQuery()

5790:               cn.CommandText = "COMMIT TRANSACTION"
5791:               cn.ExecuteNonQuery()
5792:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5793:           End If

5794:           If Val(GetAtslega("versija")) = 100 Then
5795:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5796:               cn.CommandText = "BEGIN TRANSACTION"
5797:               cn.ExecuteNonQuery()

5798:               cn.CommandText = "UPDATE Atslega SET Vertiba = '101' WHERE Kods = 'versija'"
5799:               cn.ExecuteNonQuery()
5800:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2020.11.101.versiju')"
5801:               cn.ExecuteNonQuery()

5802:               cn.CommandText = "COMMIT TRANSACTION"
5803:               cn.ExecuteNonQuery()
5804:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5805:           End If


5806:           If Val(GetAtslega("versija")) = 101 Then
5807:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5808:               cn.CommandText = "BEGIN TRANSACTION"
5809:               cn.ExecuteNonQuery()
5810:               cn.CommandText = "CREATE TABLE Lietotajs (" & _
                  "LietotajsID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, " & _
                  "Email NVarchar(255) Not NULL, " & _
                  "Vards NVarchar(255) Not NULL, " & _
                  "Uzvards NVarchar(255) Not NULL, " & _
                  "Hash NVarchar(255) Not NULL, " & _
                  "HashDate Date Not NULL, " & _
                  "LomaID Int Not NULL, " & _
                  "Laiks Date Not NULL )"
5811:               cn.ExecuteNonQuery()

5812:               cn.CommandText = "CREATE TABLE LietotajsDarbs (" & _
                  "LietotajsDarbsID Int NOT NULL IDENTITY (1,1) PRIMARY KEY, " & _
                  "LietotajsID Int Not NULL, " & _
                  "TimeIN Date Not NULL, " & _
                  "TimeOUT Date NULL, " & _
                  "Machine NVarchar(255) Not NULL )"
5813:               cn.ExecuteNonQuery()
5814:               cn.CommandText = "CREATE INDEX idx_LietotajsDarbs_LietotajsID ON LietotajsDarbs (LietotajsID)"
5815:               cn.ExecuteNonQuery()


5816:               cn.CommandText = "CREATE TABLE LietotajsHistory (" & _
                  "LietotajsHistoryID Int NOT NULL IDENTITY (1,1) PRIMARY KEY, " & _
                  "LietotajsID Int Not NULL, " & _
                  "Email NVarchar(255) Not NULL, " & _
                  "Vards NVarchar(255) Not NULL, " & _
                  "Uzvards NVarchar(255) Not NULL, " & _
                  "Hash NVarchar(255) Not NULL, " & _
                  "HashDate Date Not NULL, " & _
                  "LomaID Int Not NULL, " & _
                  "Laiks Date Not NULL, " & _
                  "ChangeByUserID Int Not NULL )"
5817:               cn.ExecuteNonQuery()
5818:               cn.CommandText = "CREATE TABLE UserEventList (" & _
                  "UserEventListID Int NOT NULL IDENTITY (1,1) PRIMARY KEY, " & _
                  "UserID Int Not NULL, " & _
                  "Laiks Date Not NULL, " & _
                  "EventCode Int Not NULL, " & _
                  "Description NVarchar(255) Not NULL, " & _
                  "Machine NVarchar(255) Not NULL, " & _
                  "ChangeByUserID Int Not NULL )"
5819:               cn.ExecuteNonQuery()
5820:               cn.CommandText = "CREATE INDEX idx_UserEventList_UserID ON UserEventList (UserID)"
5821:               cn.ExecuteNonQuery()

5822:               cn.CommandText = "UPDATE Atslega SET Vertiba = '102' WHERE Kods = 'versija'"
5823:               cn.ExecuteNonQuery()
5824:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2021.11.102.versiju')"
5825:               cn.ExecuteNonQuery()

5826:               cn.CommandText = "COMMIT TRANSACTION"
5827:               cn.ExecuteNonQuery()
5828:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5829:           End If


5830:           If Val(GetAtslega("versija")) = 102 Then
5831:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5832:               cn.CommandText = "BEGIN TRANSACTION"
5833:               cn.ExecuteNonQuery()

5834:               cn.CommandText = "UPDATE Atslega SET Vertiba = '104' WHERE Kods = 'versija'"
5835:               cn.ExecuteNonQuery()
5836:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2021.11.104.versiju')"
5837:               cn.ExecuteNonQuery()

5838:               cn.CommandText = "COMMIT TRANSACTION"
5839:               cn.ExecuteNonQuery()
5840:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5841:           End If

5842:           If Val(GetAtslega("versija")) = 104 Then
5843:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5844:               cn.CommandText = "BEGIN TRANSACTION"
5845:               cn.ExecuteNonQuery()

5846:               cn.CommandText = "UPDATE Atslega SET Vertiba = '106' WHERE Kods = 'versija'"
5847:               cn.ExecuteNonQuery()
5848:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2021.11.106.versiju')"
5849:               cn.ExecuteNonQuery()

5850:               cn.CommandText = "COMMIT TRANSACTION"
5851:               cn.ExecuteNonQuery()
5852:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5853:           End If


5854:           If Val(GetAtslega("versija")) = 106 Then
5855:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5856:               cn.CommandText = "BEGIN TRANSACTION"
5857:               cn.ExecuteNonQuery()

5858:               cn.CommandText = "UPDATE Atslega SET Vertiba = '108' WHERE Kods = 'versija'"
5859:               cn.ExecuteNonQuery()
5860:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2021.11.108.versiju')"
5861:               cn.ExecuteNonQuery()

5862:               cn.CommandText = "COMMIT TRANSACTION"
5863:               cn.ExecuteNonQuery()
5864:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5865:           End If

5866:           If Val(GetAtslega("versija")) = 108 Then
5867:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5868:               cn.CommandText = "BEGIN TRANSACTION"
5869:               cn.ExecuteNonQuery()

5870:               cn.CommandText = "UPDATE Atslega SET Vertiba = '110' WHERE Kods = 'versija'"
5871:               cn.ExecuteNonQuery()
5872:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2021.11.110.versiju')"
5873:               cn.ExecuteNonQuery()

5874:               cn.CommandText = "COMMIT TRANSACTION"
5875:               cn.ExecuteNonQuery()
5876:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5877:           End If


5878:           If Val(GetAtslega("versija")) = 110 Then
5879:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5880:               cn.CommandText = "BEGIN TRANSACTION"
5881:               cn.ExecuteNonQuery()

5882:               cn.CommandText = "UPDATE Atslega SET Vertiba = '112' WHERE Kods = 'versija'"
5883:               cn.ExecuteNonQuery()
5884:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2021.11.112.versiju')"
5885:               cn.ExecuteNonQuery()

5886:               cn.CommandText = "COMMIT TRANSACTION"
5887:               cn.ExecuteNonQuery()
5888:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5889:           End If

5890:           If Val(GetAtslega("versija")) = 112 Then
5891:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5892:               cn.CommandText = "BEGIN TRANSACTION"
5893:               cn.ExecuteNonQuery()

5894:               cn.CommandText = "UPDATE Atslega SET Vertiba = '114' WHERE Kods = 'versija'"
5895:               cn.ExecuteNonQuery()
5896:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2021.11.114.versiju')"
5897:               cn.ExecuteNonQuery()

5898:               cn.CommandText = "COMMIT TRANSACTION"
5899:               cn.ExecuteNonQuery()
5900:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5901:           End If
5902:           If Val(GetAtslega("versija")) = 114 Then
5903:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5904:               cn.CommandText = "BEGIN TRANSACTION"
5905:               cn.ExecuteNonQuery()

5906:               cn.CommandText = "ALTER TABLE Lietotajs ALTER COLUMN HashDate DateTime NOT NULL"
5907:               cn.ExecuteNonQuery()

5908:               cn.CommandText = "ALTER TABLE Lietotajs ALTER COLUMN Laiks DateTime NOT NULL"
5909:               cn.ExecuteNonQuery()

5910:               cn.CommandText = "ALTER TABLE LietotajsDarbs ALTER COLUMN TimeIN DateTime NOT NULL"
5911:               cn.ExecuteNonQuery()

5912:               cn.CommandText = "ALTER TABLE LietotajsDarbs ALTER COLUMN TimeOUT DateTime NOT NULL"
5913:               cn.ExecuteNonQuery()

5914:               cn.CommandText = "ALTER TABLE LietotajsHistory ALTER COLUMN HashDate DateTime NOT NULL"
5915:               cn.ExecuteNonQuery()

5916:               cn.CommandText = "ALTER TABLE LietotajsHistory ALTER COLUMN Laiks DateTime NOT NULL"
5917:               cn.ExecuteNonQuery()

5918:               cn.CommandText = "ALTER TABLE UserEventList ALTER COLUMN Laiks DateTime NOT NULL"
5919:               cn.ExecuteNonQuery()

5920:               cn.CommandText = "UPDATE Atslega SET Vertiba = '116' WHERE Kods = 'versija'"
5921:               cn.ExecuteNonQuery()
5922:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2022.11.116.versiju')"
5923:               cn.ExecuteNonQuery()

5924:               cn.CommandText = "COMMIT TRANSACTION"
5925:               cn.ExecuteNonQuery()
5926:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5927:           End If
5928:           If Val(GetAtslega("versija")) = 116 Then
5929:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5930:               cn.CommandText = "BEGIN TRANSACTION"
5931:               cn.ExecuteNonQuery()

5932:               cn.CommandText = "UPDATE Atslega SET Vertiba = '118' WHERE Kods = 'versija'"
5933:               cn.ExecuteNonQuery()
5934:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2022.11.118.versiju')"
5935:               cn.ExecuteNonQuery()

5936:               cn.CommandText = "COMMIT TRANSACTION"
5937:               cn.ExecuteNonQuery()
5938:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5939:           End If

5940:           If Val(GetAtslega("versija")) = 118 Then
5941:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5942:               cn.CommandText = "BEGIN TRANSACTION"
5943:               cn.ExecuteNonQuery()

5944:               cn.CommandText = "UPDATE Atslega SET Vertiba = '120' WHERE Kods = 'versija'"
5945:               cn.ExecuteNonQuery()
5946:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2022.11.120.versiju')"
5947:               cn.ExecuteNonQuery()

5948:               cn.CommandText = "COMMIT TRANSACTION"
5949:               cn.ExecuteNonQuery()
5950:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5951:           End If

5952:           If Val(GetAtslega("versija")) = 120 Then
5953:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5954:               cn.CommandText = "BEGIN TRANSACTION"
5955:               cn.ExecuteNonQuery()

5956:               cn.CommandText = "UPDATE Atslega SET Vertiba = '122' WHERE Kods = 'versija'"
5957:               cn.ExecuteNonQuery()
5958:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2022.11.122.versiju')"
5959:               cn.ExecuteNonQuery()

5960:               cn.CommandText = "COMMIT TRANSACTION"
5961:               cn.ExecuteNonQuery()
5962:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5963:           End If

5964:           If Val(GetAtslega("versija")) = 122 Then
5965:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5966:               cn.CommandText = "BEGIN TRANSACTION"
5967:               cn.ExecuteNonQuery()

5968:               cn.CommandText = "UPDATE Atslega SET Vertiba = '126' WHERE Kods = 'versija'"
5969:               cn.ExecuteNonQuery()
5970:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2023.11.126.versiju')"
5971:               cn.ExecuteNonQuery()

5972:               cn.CommandText = "COMMIT TRANSACTION"
5973:               cn.ExecuteNonQuery()
5974:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5975:           End If

5976:           If Val(GetAtslega("versija")) = 126 Then
5977:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5978:               cn.CommandText = "BEGIN TRANSACTION"
5979:               cn.ExecuteNonQuery()

5980:               cn.CommandText = "UPDATE Atslega SET Vertiba = '128' WHERE Kods = 'versija'"
5981:               cn.ExecuteNonQuery()
5982:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2023.11.128.versiju')"
5983:               cn.ExecuteNonQuery()

5984:               cn.CommandText = "COMMIT TRANSACTION"
5985:               cn.ExecuteNonQuery()
5986:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5987:           End If

5988:           If Val(GetAtslega("versija")) = 128 Then
5989:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

5990:               cn.CommandText = "BEGIN TRANSACTION"
5991:               cn.ExecuteNonQuery()

5992:               cn.CommandText = "UPDATE Atslega SET Vertiba = '130' WHERE Kods = 'versija'"
5993:               cn.ExecuteNonQuery()
5994:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2024.11.130.versiju')"
5995:               cn.ExecuteNonQuery()

5996:               cn.CommandText = "COMMIT TRANSACTION"
5997:               cn.ExecuteNonQuery()
5998:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
5999:           End If

            'Add 05.06.2025
6000:           If Val(GetAtslega("versija")) = 130 Then
6010:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

6011:               cn.CommandText = "BEGIN TRANSACTION"
6012:               cn.ExecuteNonQuery()

6013:               cn.CommandText = "UPDATE Atslega SET Vertiba = '140' WHERE Kods = 'versija'"
6014:               cn.ExecuteNonQuery()
6015:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2025.11.140.versiju')"
6016:               cn.ExecuteNonQuery()

6017:               cn.CommandText = "COMMIT TRANSACTION"
6018:               cn.ExecuteNonQuery()
6019:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
6020:           End If

6021:           If Val(GetAtslega("versija")) = 140 Then
6022:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

6023:               cn.CommandText = "BEGIN TRANSACTION"
6024:               cn.ExecuteNonQuery()

6025:               cn.CommandText = "UPDATE Atslega SET Vertiba = '142' WHERE Kods = 'versija'"
6026:               cn.ExecuteNonQuery()
6027:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2025.11.142.versiju')"
6028:               cn.ExecuteNonQuery()

6029:               cn.CommandText = "COMMIT TRANSACTION"
6030:               cn.ExecuteNonQuery()
6031:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
6032:           End If

            'Add 24.06.2025
6033:           If Val(GetAtslega("versija")) = 142 Then
6034:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

6035:               cn.CommandText = "BEGIN TRANSACTION"
6036:               cn.ExecuteNonQuery()

6037:               cn.CommandText = "UPDATE Atslega SET Vertiba = '144' WHERE Kods = 'versija'"
6038:               cn.ExecuteNonQuery()
6039:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2025.11.144.versiju')"
6040:               cn.ExecuteNonQuery()

6041:               cn.CommandText = "COMMIT TRANSACTION"
6042:               cn.ExecuteNonQuery()
6043:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
6044:           End If

6045:           If Val(GetAtslega("versija")) = 144 Then
6046:               cnArTekosoDB_MultiUserReadWrite_Conn.Open()

6047:               cn.CommandText = "BEGIN TRANSACTION"
6048:               cn.ExecuteNonQuery()

6049:               cn.CommandText = "UPDATE Atslega SET Vertiba = '145' WHERE Kods = 'versija'"
6050:               cn.ExecuteNonQuery()
6051:               cn.CommandText = "INSERT INTO Sistemzurnals (Sistemdatums, Lietotajs, Apraksts) VALUES (GetDate(), 'Welvadex', 'Datubāze modificēta uz 2025.11.145.versiju')"
6052:               cn.ExecuteNonQuery()

6053:               cn.CommandText = "COMMIT TRANSACTION"
6054:               cn.ExecuteNonQuery()
6055:               cnArTekosoDB_MultiUserReadWrite_Conn.Close()
6056:           End If

9070:       End Using
9080:   End Using

9090:   DBupdate = True
9100:   Exit Function
' Every runtime error lands here through On Error GoTo ErrH, so the blocks after the failing one
' do not run. The function still returns False, because the assignment to True is reached only
' after the last block. Erl returns the numeric label of the statement that failed, and that is
' why each statement in the function carries one. Kluda receives that label with the module name,
' the function name and the error's number, source and description. Execution does not resume
' after the handler, so the caller sees only the False result. The version key keeps whatever
' value the last committed block wrote, so the next call starts again from that block.
ErrH:
9110:   Kluda("ModuleDB", "DBupdate", Erl, Err.Number, Err.Source, Err.Description)

    End Function

End Module
