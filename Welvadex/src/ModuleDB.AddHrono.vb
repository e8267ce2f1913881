' Saves rows to the Hrono, HronoGram, PLdati and PLsaraksts tables with one upsert pattern. Each
' function opens its own read-write VistaDB connection and counts the rows that match the given
' ID. It runs an UPDATE when a matching row exists and an INSERT otherwise. The result is the
' passed ID after an update, the value of SELECT @@IDENTITY after an insert, and -1 after any
' error or, in AddHrono and AddPLdati, a blocked posting date. Date arguments are rewritten in
' place to 15:00 on their own calendar day, and errors go through On Error GoTo to Kluda together
' with Erl, which reports the nearest numeric label passed.
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports VistaDB
Imports VistaDB.Provider

Partial Module ModuleDB

    ''' <summary>
    ''' Upserts one Hrono row keyed by HronoID. For a new row it also draws the next per-year GadaID
    ''' through GetAtslega and SetAtslega. Returns HronoID, the new identity, or -1.
    ''' </summary>
    Public Function AddHrono(ByRef HronoID As Integer, ByRef Kontets As Integer, ByRef IerDatums As DateTime, ByRef DokDatums As DateTime, ByRef DokTips As Integer, ByRef DokTipsSadalijums As Integer, ByRef Doknosaukums As String,
                             ByRef Dokserija As String, ByRef Doknumurs As String, ByRef DokKlientsID As Integer, ByRef Pamatojums As String, ByRef Analitregnr As String, ByRef Valuta As String) As Integer
10:
        On Error GoTo ErrorHandler
20:
        ' -1 is the default, so an early Return or a jump to ErrorHandler both yield -1 unless a
        ' later step overwrites it.
        AddHrono = -1

100:
110:
150:
        Dim tmp As Decimal, cmdText As String, GadaID As Integer
160:
        Using cn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
170:
            Using cmd As New VistaDBCommand("", cn)

290:
300:
320:
                ' This check runs before the connection is opened, so a blocked IerDatums shows
                ' the message and returns -1 without touching the database. DokDatums is not
                ' checked.
                If IrBloketsDatums(IerDatums) Then
340:
                    MessageBox.Show("Nav iespējams iegrāmatojums noblokētā laika periodā." & vbNewLine & "Parametru izmainīšanai skatieties Administratora rīkos !", "Welvadex", MessageBoxButtons.OK, MessageBoxIcon.Error)
350:
                    Return AddHrono
                End If

500:
510:
                ' Keeps only the calendar day and adds TimeSerial(15, 0, 0), whose OA value is
                ' 0.625 (15/24 of a day). For example, a value at 08:30 becomes 15:00 on the same
                ' day. Because the parameter is ByRef, the caller's variable changes too.
                IerDatums = DateTime.FromOADate(DateSerial(VB.Year(IerDatums), VB.Month(IerDatums), VB.Day(IerDatums)).ToOADate + TimeSerial(15, 0, 0).ToOADate)
520:
                DokDatums = DateTime.FromOADate(DateSerial(VB.Year(DokDatums), VB.Month(DokDatums), VB.Day(DokDatums)).ToOADate + TimeSerial(15, 0, 0).ToOADate)

1010:
1020:
                cn.Open()
1030:
                ' HronoID is an Integer, so concatenating it puts a plain number into the SQL
                ' text. A count above zero selects UPDATE, and any ID with no matching row selects
                ' INSERT.
                cmd.CommandText = "SELECT COUNT(*) FROM Hrono WHERE HronoID = " & HronoID
1040:
                ' ExecuteScalar returns an Object that is converted implicitly to Decimal here.
                ' tmp is reused below to choose the branch-specific parameters and the identity
                ' query.
                tmp = cmd.ExecuteScalar
1050:
                If tmp > 0 Then
1060:
                    ' The SET list leaves GadaID out, so a row keeps the year sequence number it
                    ' received when it was inserted.
                    cmdText = "UPDATE Hrono SET Kontets=@Kontets, Ierdatums=@Ierdatums, Dokdatums=@Dokdatums, Doktips =@Doktips, DokTipsSadalijums =@DokTipsSadalijums, Doknosaukums =@Doknosaukums, Dokserija =@Dokserija, Doknumurs =@Doknumurs, DokKlientsID =@DokKlientsID, Pamatojums =@Pamatojums, Analitregnr =@Analitregnr, Valuta =@Valuta WHERE HronoID = @HronoID"
1080:
                Else
1090:
                    cmdText = "INSERT INTO Hrono (GadaID, Kontets, Ierdatums, Dokdatums, Doktips, DokTipsSadalijums, Doknosaukums, Dokserija, Doknumurs, DokKlientsID, Pamatojums, Analitregnr, Valuta) VALUES(@GadaID, @Kontets, @Ierdatums, @Dokdatums, @Doktips, @DokTipsSadalijums, @Doknosaukums, @Dokserija, @Doknumurs, @DokKlientsID, @Pamatojums, @Analitregnr, @Valuta)"
1110:
                End If

1120:
                cmd.CommandText = cmdText
1124:
                ' Both @HronoID and @GadaID are added for either branch, but only the one that the
                ' chosen SQL text references is given a value below.
                cmd.Parameters.Add("@HronoID", VistaDBType.Int)
1125:
                cmd.Parameters.Add("@GadaID", VistaDBType.Int)
1130:
                cmd.Parameters.Add("@Kontets", VistaDBType.Int)
1140:
                cmd.Parameters.Add("@IerDatums", VistaDBType.DateTime)
1150:
                cmd.Parameters.Add("@DokDatums", VistaDBType.DateTime)
1160:
                cmd.Parameters.Add("@DokTips", VistaDBType.Int)
1161:
                cmd.Parameters.Add("@DokTipsSadalijums", VistaDBType.Int)
1170:
                cmd.Parameters.Add("@DokNosaukums", VistaDBType.NVarChar)
1180:
                cmd.Parameters.Add("@DokSerija", VistaDBType.NVarChar)
1190:
                cmd.Parameters.Add("@DokNumurs", VistaDBType.NVarChar)
1200:
                cmd.Parameters.Add("@DokKlientsID", VistaDBType.Int)
1210:
                cmd.Parameters.Add("@Pamatojums", VistaDBType.NVarChar)
1220:
                cmd.Parameters.Add("@Analitregnr", VistaDBType.NVarChar)
1221:
                cmd.Parameters.Add("@Valuta", VistaDBType.NVarChar)

1230:
                If tmp = 0 Then
1231:
                    ' GadaID is a per-year counter. The key is the year of the already normalized
                    ' DokDatums as text; the stored value is parsed with Val, incremented and
                    ' written back before the insert runs. For example, a stored 41 gives GadaID
                    ' 42, and the key then holds 42.
                    GadaID = Val(GetAtslega(Trim(Year(DokDatums))))
1232:
                    GadaID += 1
1233:
                    SetAtslega(Trim(Year(DokDatums)), Trim(GadaID))
1234:
                    cmd.Parameters("@GadaID").Value = GadaID
1235:
                Else
1236:
                    ' For an update the result is known before execution: it is the ID passed in.
                    cmd.Parameters("@HronoID").Value = HronoID
1237:
                    AddHrono = HronoID
1238:
                End If
1250:
                cmd.Parameters("@Kontets").Value = Kontets
1251:
                cmd.Parameters("@IerDatums").Value = IerDatums
1252:
                cmd.Parameters("@DokDatums").Value = DokDatums
1260:
                cmd.Parameters("@DokTips").Value = DokTips
1261:
                cmd.Parameters("@DokTipsSadalijums").Value = DokTipsSadalijums
1270:
                cmd.Parameters("@DokNosaukums").Value = Doknosaukums
1280:
                cmd.Parameters("@DokSerija").Value = Dokserija
1290:
                cmd.Parameters("@DokNumurs").Value = Doknumurs
1300:
                cmd.Parameters("@DokKlientsID").Value = DokKlientsID
1310:
                cmd.Parameters("@Pamatojums").Value = Pamatojums
1320:
                cmd.Parameters("@Analitregnr").Value = Analitregnr
1330:
                cmd.Parameters("@Valuta").Value = Valuta
2230:
                ' Runs whichever UPDATE or INSERT was chosen. If this throws, ErrorHandler resets
                ' the result to -1, even on the update path where it had already been set.
                cmd.ExecuteNonQuery()
2231:
                If tmp = 0 Then
2232:
                    ' The identity query reuses the same command and the still-open connection
                    ' right after the insert, so it reads the key generated for this row.
                    cmd.CommandText = "SELECT @@IDENTITY"
2240:
                    AddHrono = cmd.ExecuteScalar
2241:
                End If

2250:
            End Using
2260:
        End Using
9000:
        Exit Function
ErrorHandler:
10000:
        AddHrono = -1
9050:
        ' Kluda receives context text with HronoID, the GadaID drawn so far and the row count in
        ' tmp. It also receives Erl, which names the last numeric label passed before the error.
        Kluda("Module1", "Function_AddHrono;HronoID:" & HronoID & " ;GadaID:" & GadaID & " ;tmp:" & tmp, Erl, Err.Number, Err.Source, Err.Description)
9060:
        ' Resetting the Err object means a caller that inspects Err afterwards does not see this
        ' already handled error.
        Err.Clear()
    End Function

    ''' <summary>
    ''' Upserts one HronoGram row by HronoGramID. Unlike AddHrono it has no blocked-date check and
    ''' no date to normalize, and only its first five arguments are ByRef. The HronoID column takes
    ''' whatever value the caller passes, such as an ID returned by AddHrono.
    ''' </summary>
    Public Function AddHronoGram(ByRef HronoGramID As Integer, ByRef HronoID As Integer, ByRef Summa As Decimal, ByRef SummaValutaa As Decimal, ByRef IenemIzdevTips As Integer, PVNRezims As Integer, Teksts As String, Vieniba As String, Daudzums As Decimal,
                                 Cena As Decimal, PVNlikme As Integer, Tips As Integer) As Integer
10:
        On Error GoTo ErrorHandler
20:
        AddHronoGram = -1

130:
140:
        Dim cmdText As String, tmp As Integer
160:
        Using cn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
170:
            Using cmd As New VistaDBCommand("", cn)

180:
                cn.Open()
260:
                ' A count above zero selects UPDATE. Otherwise an INSERT runs and HronoGramID
                ' comes from the identity read afterwards.
                cmd.CommandText = "SELECT COUNT(*) FROM HronoGram WHERE HronoGramID = " & HronoGramID
270:
                ' tmp is an Integer in this function, so the COUNT result is converted implicitly
                ' to Integer.
                tmp = cmd.ExecuteScalar
280:
                If tmp > 0 Then
290:
                    ' HronoID is in the SET list, so an update can also attach the row to a
                    ' different HronoID.
                    cmdText = "UPDATE HronoGram SET HronoID = @HronoID, Summa=@Summa, IenemIzdevTips =@IenemIzdevTips, PVNRezims =@PVNRezims, Teksts =@Teksts, Vieniba=@Vieniba, Daudzums=@Daudzums, Cena =@Cena, PVNlikme=@PVNlikme, Tips=@Tips, SummaValutaa=@SummaValutaa WHERE HronoGramID = @HronoGramID"
291:
                    ' @HronoGramID is added only in this branch because only the UPDATE text
                    ' references it. The update path also fixes the result to the passed ID here.
                    cmd.Parameters.Add("@HronoGramID", VistaDBType.Int)
292:
                    cmd.Parameters("@HronoGramID").Value = HronoGramID
293:
                    AddHronoGram = HronoGramID
300:
                Else
310:
                    cmdText = "INSERT INTO HronoGram (HronoID, Summa, IenemIzdevTips, PVNRezims, Teksts, Vieniba, Daudzums, Cena, PVNlikme, Tips, SummaValutaa) VALUES(@HronoID, @Summa, @IenemIzdevTips, @PVNRezims, @Teksts, @Vieniba, @Daudzums, @Cena, @PVNlikme, @Tips, @SummaValutaa)"
320:
                End If
328:
                cmd.CommandText = cmdText
330:
                cmd.Parameters.Add("@HronoID", VistaDBType.Int)
340:
                cmd.Parameters.Add("@Summa", VistaDBType.Decimal)
350:
                cmd.Parameters.Add("@IenemIzdevTips", VistaDBType.Int)
360:
                cmd.Parameters.Add("@PVNRezims", VistaDBType.Int)
361:
                cmd.Parameters.Add("@Teksts", VistaDBType.NVarChar)
362:
                cmd.Parameters.Add("@Vieniba", VistaDBType.NVarChar)
363:
                cmd.Parameters.Add("@Daudzums", VistaDBType.Decimal)
364:
                cmd.Parameters.Add("@Cena", VistaDBType.Decimal)
365:
                cmd.Parameters.Add("@PVNlikme", VistaDBType.Int)
366:
                cmd.Parameters.Add("@Tips", VistaDBType.Int)
367:
                cmd.Parameters.Add("@SummaValutaa", VistaDBType.Decimal)

380:
                cmd.Parameters("@HronoID").Value = HronoID
390:
                cmd.Parameters("@Summa").Value = Summa
400:
                cmd.Parameters("@IenemIzdevTips").Value = IenemIzdevTips
410:
                cmd.Parameters("@PVNRezims").Value = PVNRezims
520:
                cmd.Parameters("@Teksts").Value = Teksts
530:
                cmd.Parameters("@Vieniba").Value = Vieniba
540:
                cmd.Parameters("@Daudzums").Value = Daudzums
550:
                cmd.Parameters("@Cena").Value = Cena
560:
                cmd.Parameters("@PVNlikme").Value = PVNlikme
570:
                cmd.Parameters("@Tips").Value = Tips
571:
                cmd.Parameters("@SummaValutaa").Value = SummaValutaa
580:
                cmd.ExecuteNonQuery()
2231:
                If tmp = 0 Then
2232:
                    cmd.CommandText = "SELECT @@IDENTITY"
2240:
                    ' On the insert path the new identity from this connection becomes the result.
                    AddHronoGram = cmd.ExecuteScalar
2241:
                End If

1050:
            End Using
1060:
        End Using
9010:
        Exit Function
ErrorHandler:
10000:
        ' Logs the line ID and error details. Like the other routines, this handler resets the
        ' result to -1.
        AddHronoGram = -1
        Kluda("Module1", "Function_addHronoGram - HronoGramID: " & HronoGramID & " - ", Erl, Err.Number, Err.Source, Err.Description)
10060:
        Err.Clear()
    End Function

    ''' <summary>
    ''' Upserts one PLdati row by PLdatiID and refuses a blocked PLdatidatums in the same way
    ''' AddHrono does. The date is normalized to 15:00 on its day and, being ByRef, is changed for
    ''' the caller.
    ''' </summary>
    Public Function AddPLdati(ByRef PLdatiID As Integer, ByRef PLsarakstsID As Integer, ByRef PLdatidatums As DateTime, ByRef PLsumplus As Decimal, ByRef PLsumminus As Decimal, ByRef PLdatikods As Integer, ByRef PLpiezime As String) As Integer
10:
        On Error GoTo ErrorHandler
20:
        AddPLdati = -1

100:
110:
150:
        Dim tmp As Decimal, cmdText As String
160:
        Using cn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
170:
            Using cmd As New VistaDBCommand("", cn)

290:
300:
320:
                ' The blocked-period test comes before any database work, so nothing is read or
                ' written when it fails, and the result stays -1.
                If IrBloketsDatums(PLdatidatums) Then
340:
                    MessageBox.Show("Nav iespējams iegrāmatojums noblokētā laika periodā." & vbNewLine & "Parametru izmainīšanai skatieties Administratora rīkos !", "Welvadex", MessageBoxButtons.OK, MessageBoxIcon.Error)
350:
                    Return AddPLdati
                End If

500:
510:
                ' Same normalization as in AddHrono: the day is kept and the time is fixed at
                ' 15:00 (OA fraction 0.625).
                PLdatidatums = DateTime.FromOADate(DateSerial(VB.Year(PLdatidatums), VB.Month(PLdatidatums), VB.Day(PLdatidatums)).ToOADate + TimeSerial(15, 0, 0).ToOADate)

1010:
1020:
                cn.Open()
1030:
                cmd.CommandText = "SELECT COUNT(*) FROM PLdati WHERE PLdatiID = " & PLdatiID
1040:
                tmp = cmd.ExecuteScalar
1050:
                ' The ID parameter and the result are set only when a row exists, because the
                ' INSERT text leaves PLdatiID to the database.
                If tmp > 0 Then
1060:
                    cmdText = "UPDATE PLdati SET PLsarakstsID=@PLsarakstsID, PLdatidatums=@PLdatidatums, PLsumplus=@PLsumplus, PLsumminus =@PLsumminus, PLdatikods =@PLdatikods, PLpiezime =@PLpiezime WHERE PLdatiID = @PLdatiID"
291:
                    cmd.Parameters.Add("@PLdatiID", VistaDBType.Int)
292:
                    cmd.Parameters("@PLdatiID").Value = PLdatiID
293:
                    AddPLdati = PLdatiID
1080:
                Else
1090:
                    cmdText = "INSERT INTO PLdati (PLsarakstsID, PLdatidatums, PLsumplus, PLsumminus, PLdatikods, PLpiezime) VALUES(@PLsarakstsID, @PLdatidatums, @PLsumplus, @PLsumminus, @PLdatikods, @PLpiezime)"
1110:
                End If

1120:
                cmd.CommandText = cmdText
1125:
                cmd.Parameters.Add("@PLsarakstsID", VistaDBType.Int)
1140:
                cmd.Parameters.Add("@PLdatidatums", VistaDBType.DateTime)
1160:
                cmd.Parameters.Add("@PLsumplus", VistaDBType.Decimal)
1170:
                cmd.Parameters.Add("@PLsumminus", VistaDBType.Decimal)
1180:
                cmd.Parameters.Add("@PLdatikods", VistaDBType.Int)
1190:
                cmd.Parameters.Add("@PLpiezime", VistaDBType.NVarChar)
1250:
                cmd.Parameters("@PLsarakstsID").Value = PLsarakstsID
1251:
                cmd.Parameters("@PLdatiDatums").Value = PLdatidatums
1270:
                cmd.Parameters("@PLsumplus").Value = PLsumplus
1280:
                cmd.Parameters("@PLsumminus").Value = PLsumminus
1290:
                cmd.Parameters("@PLdatikods").Value = PLdatikods
1300:
                cmd.Parameters("@PLpiezime").Value = PLpiezime
2230:
                cmd.ExecuteNonQuery()
2231:
                If tmp = 0 Then
2232:
                    cmd.CommandText = "SELECT @@IDENTITY"
2240:
                    ' New rows return the identity; updated rows already return PLdatiID, which
                    ' was set in the UPDATE branch.
                    AddPLdati = cmd.ExecuteScalar
2241:
                End If

2250:
            End Using
2260:
        End Using
9000:
        Exit Function
ErrorHandler:
10000:
        AddPLdati = -1
9050:
        ' Logs PLdatiID, the count held in tmp and Erl; the result was reset to -1 just above.
        Kluda("Module1", "Function_AddPLdati;PLdatiID:" & PLdatiID & " ;tmp:" & tmp, Erl, Err.Number, Err.Source, Err.Description)
9060:
        Err.Clear()
    End Function

    ''' <summary>
    ''' Upserts one PLsaraksts row by PLsarakstsID. It normalizes PLsakdatums but, unlike AddPLdati,
    ''' performs no blocked-date check before writing.
    ''' </summary>
    Public Function AddPLsaraksts(ByRef PLsarakstsID As Integer, ByRef PLgrupaID As Integer, ByRef PLstrukturvienibaID As Integer, ByRef PLklientsID As Integer, ByRef PLinvnr As String, ByRef PLkartnr As String, ByRef PLnosaukums As String, ByRef PLsakdatums As DateTime, ByRef PLsakdokuments As String, ByRef PLfinnoliet As Decimal, ByRef PLnodnoliet As Decimal) As Integer
10:
        On Error GoTo ErrorHandler
20:
        AddPLsaraksts = -1

100:
110:
        Dim tmp As Decimal, cmdText As String
160:
        Using cn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
170:
            Using cmd As New VistaDBCommand("", cn)

500:
510:
                ' PLsakdatums becomes 15:00 on its own day before it is bound. For example, a
                ' value at 23:59 stays on the same day and then reads 15:00.
                PLsakdatums = DateTime.FromOADate(DateSerial(VB.Year(PLsakdatums), VB.Month(PLsakdatums), VB.Day(PLsakdatums)).ToOADate + TimeSerial(15, 0, 0).ToOADate)
1010:
1020:
                cn.Open()
1030:
                cmd.CommandText = "SELECT COUNT(*) FROM PLsaraksts WHERE PLsarakstsID = " & PLsarakstsID
1040:
                tmp = cmd.ExecuteScalar
1050:
                ' A count above zero overwrites every listed column of the existing row; zero
                ' inserts a new row.
                If tmp > 0 Then
1060:
                    cmdText = "UPDATE PLsaraksts SET PLgrupaID=@PLgrupaID, PLstrukturvienibaID=@PLstrukturvienibaID, PLklientsID=@PLklientsID, PLinvnr=@PLinvnr, PLkartnr=@PLkartnr, PLnosaukums =@PLnosaukums, PLsakdatums = @PLsakdatums, PLsakdokuments =@PLsakdokuments, PLfinnoliet=@PLfinnoliet, PLnodnoliet=@PLnodnoliet WHERE PLsarakstsID = @PLsarakstsID"
291:
                    cmd.Parameters.Add("@PLsarakstsID", VistaDBType.Int)
292:
                    cmd.Parameters("@PLsarakstsID").Value = PLsarakstsID
293:
                    AddPLsaraksts = PLsarakstsID
1080:
                Else
1090:
                    cmdText = "INSERT INTO PLsaraksts (PLgrupaID, PLstrukturvienibaID, PLklientsID, PLinvnr, PLkartnr, PLnosaukums, PLsakdatums, PLsakdokuments, PLfinnoliet, PLnodnoliet) VALUES(@PLgrupaID, @PLstrukturvienibaID, @PLklientsID, @PLinvnr, @PLkartnr, @PLnosaukums, @PLsakdatums, @PLsakdokuments, @PLfinnoliet, @PLnodnoliet)"
1110:
                End If

1120:
                cmd.CommandText = cmdText
1125:
                cmd.Parameters.Add("@PLgrupaID", VistaDBType.Int)
1140:
                cmd.Parameters.Add("@PLstrukturvienibaID", VistaDBType.Int)
1160:
                cmd.Parameters.Add("@PLklientsID", VistaDBType.Int)
1170:
                cmd.Parameters.Add("@PLinvnr", VistaDBType.NVarChar)
1180:
                cmd.Parameters.Add("@PLkartnr", VistaDBType.NVarChar)
1190:
                cmd.Parameters.Add("@PLnosaukums", VistaDBType.NVarChar)
1200:
                cmd.Parameters.Add("@PLsakdatums", VistaDBType.DateTime)
1210:
                cmd.Parameters.Add("@PLsakdokuments", VistaDBType.NVarChar)
1220:
                cmd.Parameters.Add("@PLfinnoliet", VistaDBType.Decimal)
1230:
                cmd.Parameters.Add("@PLnodnoliet", VistaDBType.Decimal)
1250:
                cmd.Parameters("@PLgrupaID").Value = PLgrupaID
1251:
                cmd.Parameters("@PLstrukturvienibaID").Value = PLstrukturvienibaID
1270:
                cmd.Parameters("@PLklientsID").Value = PLklientsID
1280:
                cmd.Parameters("@PLinvnr").Value = PLinvnr
1290:
                cmd.Parameters("@PLkartnr").Value = PLkartnr
1300:
                cmd.Parameters("@PLnosaukums").Value = PLnosaukums
1310:
                cmd.Parameters("@PLsakdatums").Value = PLsakdatums
1320:
                cmd.Parameters("@PLsakdokuments").Value = PLsakdokuments
1330:
                cmd.Parameters("@PLfinnoliet").Value = PLfinnoliet
1340:
                cmd.Parameters("@PLnodnoliet").Value = PLnodnoliet

2230:
                cmd.ExecuteNonQuery()
2231:
                ' tmp still holds the earlier count, so only the insert path runs SELECT
                ' @@IDENTITY.
                If tmp = 0 Then
2232:
                    cmd.CommandText = "SELECT @@IDENTITY"
2240:
                    AddPLsaraksts = cmd.ExecuteScalar
2241:
                End If

2250:
            End Using
2260:
        End Using
9000:
        Exit Function
ErrorHandler:
10000:
        AddPLsaraksts = -1
9050:
        ' The logged context carries PLsarakstsID and the row count so the entry can be matched to
        ' the failing call; Erl locates the failing step.
        Kluda("Module1", "Function_AddPLsaraksts;PLsarakstsID: " & PLsarakstsID & " ;tmp: " & tmp, Erl, Err.Number, Err.Source, Err.Description)
9060:
        Err.Clear()
    End Function


End Module
