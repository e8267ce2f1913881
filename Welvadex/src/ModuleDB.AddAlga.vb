' Stores and looks up rows in several VistaDB tables, each function opening its own connection
' from the shared connection string cnnArTekosoDB_MultiUserReadWrite. The three saving functions
' follow one pattern: they count the rows with the given ID, run an UPDATE and return that same ID
' when the count is above zero, and otherwise run an INSERT and read the new key with SELECT
' @@IDENTITY on the same open connection. The lookup function reads one event row into a
' TabulaKlientaNotikums passed by reference. Each function uses On Error GoTo, reports a failure
' through Kluda with its own context text and the failing statement label, and returns -1 on
' error.
Imports VistaDB
Imports VistaDB.Provider
Imports Microsoft.VisualBasic.Compatibility
Imports ActiveReports
Imports System.Drawing.Printing

Partial Module ModuleDB

    ''' <summary>
    ''' Finds the event of type KN.KlientaNotikumaKods for client KN.KlientsID. On a match it fills
    ''' KN and returns the event ID. It returns -1, and sets KN.KlientaNotikumsID to -1 (which its
    ''' callers test), when no row matches; it returns -1 on error.
    ''' KlientaNotikumaKods must be a numeric string, otherwise CInt raises. On a match the code is
    ''' rewritten in integer form, so "07" comes back as "7".
    ''' </summary>
    Public Function GetKlientaNotikumsUniKlientsIDunTips(ByRef KN As TabulaKlientaNotikums) As Integer

10:     On Error GoTo Err_

20:     Dim r As Integer = -1

160:    Using cnn2 As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite), _
                cmm2 As New VistaDBCommand("", cnn2)

1010:       cnn2.Open()
1020:       cmm2.CommandText = "SELECT * FROM KlientaNotikums " & _
                               "WHERE KlientsID = " & KN.KlientsID & _
                               " AND KlientaNotikumaTips = @KlientaNotikumaTips"
            ' Only the event type is bound as a typed Int parameter; the client ID goes into the
            ' text as digits. Because the code passes through CInt, a stored type 7 is found
            ' whether the caller passes "7" or "07".
            cmm2.Parameters.Add("@KlientaNotikumaTips", VistaDBType.Int)
            cmm2.Parameters("@KlientaNotikumaTips").Value = CInt(KN.KlientaNotikumaKods)

1030:       Dim rs2 As VistaDBDataReader = cmm2.ExecuteReader()
1100:       If rs2.Read() Then
1110:           r = CType(rs2.Item("KlientaNotikumsID"), Integer)
1120:           KN.KlientaNotikumsID = CType(rs2.Item("KlientaNotikumsID"), Integer)
1130:           KN.KlientsID = CType(rs2.Item("KlientsID"), Integer)
1140:           KN.KlientaNotikumaDatums = CType(rs2.Item("KlientaNotikumaDatums"), Date)
1150:           KN.KlientaNotikumaKods = CType(rs2.Item("KlientaNotikumaTips"), Integer).ToString
1160:           KN.KlientaNotikumaTeksts = CType(rs2.Item("KlientaNotikumaTeksts"), String)
1170:           KN.KlientaNotikumaDatumsBeigas = CType(rs2.Item("KlientaNotikumaDatumsBeigas"), Date)
1180:           KN.KlientaNotikumaSumma = CType(rs2.Item("KlientaNotikumaSumma"), Decimal)
1190:           KN.KlientaNotikumaDokuments = CType(rs2.Item("KlientaNotikumaDokuments"), String)
1200:           KN.KlientaNotikumaDokumentsNr = CType(rs2.Item("KlientaNotikumaDokumentsNr"), String)
            Else
1210:           KN.KlientaNotikumsID = -1
            End If
2240:       rs2.Close()
        End Using

' The normal path and the error handler both end here, so there is a single Return. r holds the
' matched ID, or stays -1 when no row matched or after an error.
Beigas:
9000:   Return r

        Exit Function

' The handler forces r to -1 and logs the source name, client ID and type code with Erl(), the
' numeric label of the last labelled statement reached. That label tells a failure in
' ExecuteReader apart from a bad cast while KN is being filled.
Err_:
10000:  r = -1
9050:   Kluda("ModuleDB", "Function_GetKlientaNotikumsUniKlientsIDunTips; AvotsName:" & KN.AvotsName & " ;KlientsID:" & KN.KlientsID & "; Tips:" & KN.KlientaNotikumaKods, _
        CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
9060:   Err.Clear()
        ' Jumping back to Beigas sends the error path out through the same Return as a normal
        ' call, with r already set to -1.
        GoTo Beigas
    End Function


    ''' <summary>
    ''' Saves one Algassaraksts row and returns its ID or -1. If IrBloketsDatums reports AprMenesis
    ''' as blocked, the call stops before the database is opened, shows an error box and returns -1.
    ''' Both dates are reset to 15:00 on their own day, and because they are ByRef the caller's
    ''' variables change as well. DateSerial drops the time, ToOADate turns the day into a whole day
    ''' count, and TimeSerial(15,0,0).ToOADate adds 0.625 of a day. So 08:30 and 23:10 on the same
    ''' day both become 15:00 that day.
    ''' </summary>
    Public Function AddAlgassaraksts(ByVal AvotsName As String, ByRef AlgassarakstsID As Integer, ByRef Numurs As String, _
                        ByRef DDSkaits As Integer, ByRef Komentari As String, ByRef AprMenesis As Date, _
                        ByRef IzmMenesis As Date) As Integer


        'Atgriez ID ja viss OK
        'vai -1 ja kluda
10:     On Error GoTo Err_

        ' Holds the UPDATE or INSERT text, chosen by the row count. Both forms use the same five
        ' named value parameters, which are added once after the branch. Only the UPDATE adds
        ' @AlgassarakstsID, for its WHERE clause.
        Dim strExequte As String
20:     Dim r As Integer = -1

160:    Dim cnn2 As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
170:    Dim cmm2 As New VistaDBCommand("", cnn2)

320:    If IrBloketsDatums(AprMenesis) = True Then
340:        MessageBox.Show("Nav iespējams iegrāmatojums noblokētā laika periodā." & vbCrLf & _
            "Parametru izmainīšanai skatieties Administratora rīkos !", _
            "Welvadex", MessageBoxButtons.OK, MessageBoxIcon.Error)
350:        GoTo Beigas
        End If

510:    AprMenesis = Date.FromOADate(DateSerial(Year(AprMenesis), Month(AprMenesis), DateAndTime.Day(AprMenesis)).ToOADate + TimeSerial(15, 0, 0).ToOADate)
520:    IzmMenesis = Date.FromOADate(DateSerial(Year(IzmMenesis), Month(IzmMenesis), DateAndTime.Day(IzmMenesis)).ToOADate + TimeSerial(15, 0, 0).ToOADate)

1010:   cnn2.Open()
1020:   cmm2.CommandText = "SELECT COUNT(*) FROM Algassaraksts WHERE AlgassarakstsID = " & AlgassarakstsID

1030:   Dim tmp As Decimal = CType(cmm2.ExecuteScalar, Decimal)
1040:   If tmp > 0 Then
1050:       strExequte = "UPDATE Algassaraksts" & _
                        " SET Numurs = @Numurs," & _
                        " DDSkaits = @DDSkaits," & _
                        " Komentari =@Komentari," & _
                        " AprMenesis = @AprMenesis," & _
                        " IzmMenesis = @IzmMenesis" & _
                        " WHERE AlgassarakstsID = @AlgassarakstsID"
1060:       cmm2.Parameters.Add("@AlgassarakstsID", VistaDBType.Int)
1070:       cmm2.Parameters("@AlgassarakstsID").Value = AlgassarakstsID
1071:       r = AlgassarakstsID
        Else
1090:       strExequte = "INSERT INTO Algassaraksts " & _
                         "(Numurs, DDSkaits, Komentari, AprMenesis, IzmMenesis) " & _
                         "VALUES(@Numurs, @DDSkaits, @Komentari, @AprMenesis, @IzmMenesis)"
        End If

1120:   cmm2.CommandText = strExequte
1125:   cmm2.Parameters.Add("@Numurs", VistaDBType.NVarChar)
1130:   cmm2.Parameters.Add("@DDSkaits", VistaDBType.Int)
1140:   cmm2.Parameters.Add("@Komentari", VistaDBType.NVarChar)
1150:   cmm2.Parameters.Add("@AprMenesis", VistaDBType.DateTime)
1160:   cmm2.Parameters.Add("@IzmMenesis", VistaDBType.DateTime)

1250:   cmm2.Parameters("@Numurs").Value = Numurs
1251:   cmm2.Parameters("@DDSkaits").Value = DDSkaits
1252:   cmm2.Parameters("@Komentari").Value = Komentari
1260:   cmm2.Parameters("@AprMenesis").Value = AprMenesis
1270:   cmm2.Parameters("@IzmMenesis").Value = IzmMenesis

2230:   cmm2.ExecuteNonQuery()

2231:   If tmp = 0 Then
2232:       cmm2.CommandText = "SELECT @@IDENTITY"
2233:       r = CType(cmm2.ExecuteScalar, Integer)
        End If

2250:   cnn2.Close()
2260:   cmm2.Dispose()
2270:   cnn2.Dispose()

' Reached from three places: the blocked-date exit (r still -1, connection never opened), the
' normal end (the saved ID) and the error handler (-1).
Beigas:
9000:   Return r

        Exit Function

' Here the connection and command are plain variables, not Using blocks. An error skips the Close
' and Dispose calls at the end of the normal path, so after logging the handler disposes both
' objects itself.
Err_:
10000:  r = -1
9050:   Kluda("ModuleDB", "Function_AddAlgassaraksts; AvotsName:" & AvotsName & ";AlgassarakstsID:" & AlgassarakstsID, _
        CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
9060:   Err.Clear()
        If cmm2 IsNot Nothing Then cmm2.Dispose()
        If cnn2 IsNot Nothing Then cnn2.Dispose()
        ' With cleanup done, control returns through the single Return with r set to -1.
        GoTo Beigas
    End Function


    ''' <summary>
    ''' Saves one Alga row keyed by AlgaID in the same count, then update or insert, way. It returns
    ''' AlgaID on update, the new identity on insert, or -1 on error. Each Decimal amount is bound
    ''' as a VistaDB Float and the three Boolean flags as Int. No value is checked or changed first,
    ''' so the caller supplies every column. None of the arguments is assigned here, so the ByRef
    ''' ones come back unchanged.
    ''' </summary>
    Public Function AddAlga(ByVal AvotsName As String, ByRef AlgaID As Integer, _
                        ByRef AlgassarakstsID As Integer, ByRef KlientsID As Integer, ByRef Faktdiena As Decimal, ByRef Plandiena As Decimal, _
                        ByRef Faktalgasdiena As Decimal, ByRef Planalgasdiena As Decimal, ByRef Faktstunda As Decimal, _
                        ByRef Faktalgasstunda As Decimal, ByRef Planalgasstunda As Decimal, ByRef Piemaksa As Decimal, _
                        ByRef PiemaksaNakts As Decimal, ByRef PiemaksaVirsSt As Decimal, ByRef Atvalin As Decimal, ByRef Slimiba As Decimal, _
                        ByRef neapliekmin As Decimal, Neapliekinval As Decimal, ByRef Neapliekapg As Decimal, ByRef Socnemlikme As Decimal, _
                        ByRef Socdevlikme As Decimal, ByRef Socnem As Decimal, ByRef Socdev As Decimal, _
                        IIn As Decimal, ByRef Atvilkumi As Decimal, ByRef Avanss As Decimal, ByRef NeapliekIen As Decimal, ByRef IINLikme As Decimal, ByRef Neapliekpolrep As Decimal, _
                        ByRef Neaplieknacpretkd As Decimal, AttaisnotieIzdev As Decimal, Iempensijuf As Decimal, ByRef Neapliekiempensijuf As Decimal, _
                        Citiienakumi As Decimal, IrIesniegtaAlgasGramatina As Boolean, IrIesniegtsIesniegumsAtbrNo20 As Boolean, AutomatisksAlguNodAprekins As Boolean) As Integer

        'Atgriez ja viss ir OK ID
        'vai -1 ja kluda
10:     On Error GoTo Err_

        ' Holds the UPDATE or INSERT text. @AlgaID is added only for UPDATE, because on insert the
        ' key comes from the table and is read back afterwards.
        Dim strExequte As String
20:     Dim r As Integer = -1

160:    Using cnn2 As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite), _
                cmm2 As New VistaDBCommand("", cnn2)

1010:       cnn2.Open()
1020:       cmm2.CommandText = "SELECT COUNT(*) FROM Alga WHERE AlgaID = " & AlgaID

1030:       Dim tmp As Decimal = CType(cmm2.ExecuteScalar, Decimal)
1040:       If tmp > 0 Then
1050:           strExequte = "UPDATE Alga" & _
                            " SET AlgassarakstsID = @AlgassarakstsID," & _
                            " KlientsID = @KlientsID," & _
                            " Faktdiena = @Faktdiena," & _
                            " Plandiena = @Plandiena, " & _
                            " Faktalgasdiena = @Faktalgasdiena," & _
                            " Planalgasdiena = @Planalgasdiena," & _
                            " Faktstunda = @Faktstunda," & _
                            " Faktalgasstunda = @Faktalgasstunda, " & _
                            " Planalgasstunda = @Planalgasstunda," & _
                            " Piemaksa = @Piemaksa," & _
                            " Piemaksanakts = @Piemaksanakts," & _
                            " Piemaksavirsst = @Piemaksavirsst, " & _
                            " Atvalin = @Atvalin," & _
                            " Slimiba = @Slimiba," & _
                            " Neapliekmin = @Neapliekmin," & _
                            " Neapliekinval = @Neapliekinval," & _
                            " Neapliekapg = @Neapliekapg, " & _
                            " Socnemlikme = @Socnemlikme," & _
                            " Socdevlikme =@Socdevlikme," & _
                            " Socnem = @Socnem," & _
                            " Socdev = @Socdev," & _
                            " Iin = @Iin," & _
                            " Atvilkumi = @Atvilkumi, " & _
                            " Avanss = @Avanss," & _
                            " NeapliekIen = @NeapliekIen," & _
                            " Iinlikme = @Iinlikme," & _
                            " Neapliekpolrep = @Neapliekpolrep, " & _
                            " Neaplieknacpretkd = @Neaplieknacpretkd," & _
                            " Attaisnotieizdev = @Attaisnotieizdev," & _
                            " Iempensijuf = @Iempensijuf, " & _
                            " Neapliekiempensijuf = @Neapliekiempensijuf," & _
                            " Citiienakumi = @Citiienakumi," & _
                            " IrIesniegtaAlgasGramatina = @IrIesniegtaAlgasGramatina, " & _
                            " IrIesniegtsIesniegumsAtbrNo20 = @IrIesniegtsIesniegumsAtbrNo20," & _
                            " AutomatisksAlguNodAprekins = @AutomatisksAlguNodAprekins" & _
                            " WHERE AlgaID = @AlgaID"
1060:           cmm2.Parameters.Add("@AlgaID", VistaDBType.Int)
1070:           cmm2.Parameters("@AlgaID").Value = AlgaID
1071:           r = AlgaID
            Else
1090:           strExequte = "INSERT INTO Alga " & _
                            "(AlgassarakstsID, KlientsID, Faktdiena, Plandiena, Faktalgasdiena, Planalgasdiena, Faktstunda, " & _
                            " Faktalgasstunda, Planalgasstunda, Piemaksa, Piemaksanakts, Piemaksavirsst, Atvalin, Slimiba, Neapliekmin, Neapliekinval, " & _
                            " Neapliekapg, Socnemlikme, Socdevlikme, Socnem, Socdev, Iin, Atvilkumi, Avanss, NeapliekIen, Iinlikme, Neapliekpolrep, " & _
                            " Neaplieknacpretkd, Attaisnotieizdev, Iempensijuf, Neapliekiempensijuf, Citiienakumi, IrIesniegtaAlgasGramatina, " & _
                            " IrIesniegtsIesniegumsAtbrNo20, AutomatisksAlguNodAprekins) " & _
                            "VALUES(@AlgassarakstsID, @KlientsID, " & _
                            " @Faktdiena, @Plandiena, @Faktalgasdiena, @Planalgasdiena, @Faktstunda, @Faktalgasstunda, @Planalgasstunda, @Piemaksa, " & _
                            " @Piemaksanakts, @Piemaksavirsst, @Atvalin, @Slimiba, @Neapliekmin, @Neapliekinval, @Neapliekapg, @Socnemlikme, @Socdevlikme, " & _
                            " @Socnem, @Socdev, @Iin, @Atvilkumi, @Avanss, @NeapliekIen, @Iinlikme, @Neapliekpolrep, @Neaplieknacpretkd, @Attaisnotieizdev, " & _
                            " @Iempensijuf, @Neapliekiempensijuf, @Citiienakumi, @IrIesniegtaAlgasGramatina, @IrIesniegtsIesniegumsAtbrNo20, @AutomatisksAlguNodAprekins)"
            End If

1120:       cmm2.CommandText = strExequte
1125:       cmm2.Parameters.Add("@AlgassarakstsID", VistaDBType.Int)
1130:       cmm2.Parameters.Add("@KlientsID", VistaDBType.Int)
1140:       cmm2.Parameters.Add("@Faktdiena", VistaDBType.Float)
1150:       cmm2.Parameters.Add("@Plandiena", VistaDBType.Float)
1160:       cmm2.Parameters.Add("@Faktalgasdiena", VistaDBType.Float)
1170:       cmm2.Parameters.Add("@Planalgasdiena", VistaDBType.Float)
1180:       cmm2.Parameters.Add("@Faktstunda", VistaDBType.Float)
1181:       cmm2.Parameters.Add("@Faktalgasstunda", VistaDBType.Float)
1190:       cmm2.Parameters.Add("@Planalgasstunda", VistaDBType.Float)
1200:       cmm2.Parameters.Add("@Piemaksa", VistaDBType.Float)
1210:       cmm2.Parameters.Add("@Piemaksanakts", VistaDBType.Float)
1220:       cmm2.Parameters.Add("@Piemaksavirsst", VistaDBType.Float)
1230:       cmm2.Parameters.Add("@Atvalin", VistaDBType.Float)
1240:       cmm2.Parameters.Add("@Slimiba", VistaDBType.Float)
1250:       cmm2.Parameters.Add("@Neapliekmin", VistaDBType.Float)
1260:       cmm2.Parameters.Add("@Neapliekinval", VistaDBType.Float)
1270:       cmm2.Parameters.Add("@Neapliekapg", VistaDBType.Float)
1280:       cmm2.Parameters.Add("@Socnemlikme", VistaDBType.Float)
1290:       cmm2.Parameters.Add("@Socdevlikme", VistaDBType.Float)
1300:       cmm2.Parameters.Add("@Socnem", VistaDBType.Float)
1310:       cmm2.Parameters.Add("@Socdev", VistaDBType.Float)
1320:       cmm2.Parameters.Add("@IIN", VistaDBType.Float)
1330:       cmm2.Parameters.Add("@Atvilkumi", VistaDBType.Float)
1340:       cmm2.Parameters.Add("@Avanss", VistaDBType.Float)
1350:       cmm2.Parameters.Add("@NeapliekIen", VistaDBType.Float)
1360:       cmm2.Parameters.Add("@Iinlikme", VistaDBType.Float)
1370:       cmm2.Parameters.Add("@Neapliekpolrep", VistaDBType.Float)
1380:       cmm2.Parameters.Add("@Neaplieknacpretkd", VistaDBType.Float)
1390:       cmm2.Parameters.Add("@Attaisnotieizdev", VistaDBType.Float)
1400:       cmm2.Parameters.Add("@Iempensijuf", VistaDBType.Float)
1410:       cmm2.Parameters.Add("@Neapliekiempensijuf", VistaDBType.Float)
1420:       cmm2.Parameters.Add("@Citiienakumi", VistaDBType.Float)
1430:       cmm2.Parameters.Add("@IrIesniegtaAlgasGramatina", VistaDBType.Int)
1440:       cmm2.Parameters.Add("@IrIesniegtsIesniegumsAtbrNo20", VistaDBType.Int)
1450:       cmm2.Parameters.Add("@AutomatisksAlguNodAprekins", VistaDBType.Int)

1500:       cmm2.Parameters("@AlgassarakstsID").Value = AlgassarakstsID
1510:       cmm2.Parameters("@KlientsID").Value = KlientsID
1520:       cmm2.Parameters("@Faktdiena").Value = Faktdiena
1530:       cmm2.Parameters("@Plandiena").Value = Plandiena
1540:       cmm2.Parameters("@Faktalgasdiena").Value = Faktalgasdiena
1550:       cmm2.Parameters("@Planalgasdiena").Value = Planalgasdiena
1560:       cmm2.Parameters("@Faktstunda").Value = Faktstunda
1561:       cmm2.Parameters("@Faktalgasstunda").Value = Faktalgasstunda
1570:       cmm2.Parameters("@Planalgasstunda").Value = Planalgasstunda
1580:       cmm2.Parameters("@Piemaksa").Value = Piemaksa
1590:       cmm2.Parameters("@Piemaksanakts").Value = PiemaksaNakts
1600:       cmm2.Parameters("@Piemaksavirsst").Value = PiemaksaVirsSt
1610:       cmm2.Parameters("@Atvalin").Value = Atvalin
1620:       cmm2.Parameters("@Slimiba").Value = Slimiba
1630:       cmm2.Parameters("@Neapliekmin").Value = neapliekmin
1640:       cmm2.Parameters("@Neapliekinval").Value = Neapliekinval
1650:       cmm2.Parameters("@Neapliekapg").Value = Neapliekapg
1660:       cmm2.Parameters("@Socnemlikme").Value = Socnemlikme
1670:       cmm2.Parameters("@Socdevlikme").Value = Socdevlikme
1680:       cmm2.Parameters("@Socnem").Value = Socnem
1690:       cmm2.Parameters("@Socdev").Value = Socdev
1700:       cmm2.Parameters("@IIN").Value = IIn
1710:       cmm2.Parameters("@Atvilkumi").Value = Atvilkumi
1720:       cmm2.Parameters("@Avanss").Value = Avanss
1730:       cmm2.Parameters("@NeapliekIen").Value = NeapliekIen
1740:       cmm2.Parameters("@IINLikme").Value = IINLikme
1750:       cmm2.Parameters("@Neapliekpolrep").Value = Neapliekpolrep
1760:       cmm2.Parameters("@Neaplieknacpretkd").Value = Neaplieknacpretkd
1770:       cmm2.Parameters("@Attaisnotieizdev").Value = AttaisnotieIzdev
1780:       cmm2.Parameters("@Iempensijuf").Value = Iempensijuf
1790:       cmm2.Parameters("@Neapliekiempensijuf").Value = Neapliekiempensijuf
1800:       cmm2.Parameters("@Citiienakumi").Value = Citiienakumi
1810:       cmm2.Parameters("@IrIesniegtaAlgasGramatina").Value = IrIesniegtaAlgasGramatina
1820:       cmm2.Parameters("@IrIesniegtsIesniegumsAtbrNo20").Value = IrIesniegtsIesniegumsAtbrNo20
1830:       cmm2.Parameters("@AutomatisksAlguNodAprekins").Value = AutomatisksAlguNodAprekins

2230:       cmm2.ExecuteNonQuery()

2231:       If tmp = 0 Then
2232:           cmm2.CommandText = "SELECT @@IDENTITY"
2240:           r = CType(cmm2.ExecuteScalar, Integer)
            End If

        End Using

' r is AlgaID after an update, the @@IDENTITY value after an insert, and -1 when the handler ran.
Beigas:
9000:   Return r

        Exit Function

' Only AvotsName and AlgaID are logged. The Erl() label is what shows which step failed: the
' count, the write or the identity read.
Err_:
10000:  r = -1
9050:   Kluda("ModuleDB", "Function_AddAlga; AvotsName:" & AvotsName & "; AlgaID:" & AlgaID, _
        CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)

9060:   Err.Clear()
        ' Returns -1 through the shared exit.
        GoTo Beigas
    End Function

    ''' <summary>
    ''' Saves one AlgaVSAOIStatuss row, storing PersonalID in its KlientsID column, and returns the
    ''' ID or -1. Unlike the other saves, it writes each value straight into the SQL text. Dates go
    ''' in as text with their time part replaced: DatumsNo at T00:00:00 and DatumsLidz at T23:59:59.
    ''' A period given as two days, at any clock times, therefore covers both days in full. The
    ''' escaped dashes in the format string are written literally.
    ''' </summary>
    Friend Function AddAlgaVSAOISTatuss(ByRef AlgaVSAOIStatussID As Integer, ByRef PersonalID As Integer, ByRef DatumsNo As Date, ByRef DatumsLidz As Date, ByRef StatussID As Integer) As Integer
        'Atgriez ID ja viss OK pie INSERT vai paģefnācijas
        'vai -1 ja kluda

10:     On Error GoTo Err_

20:     Dim r As Integer = -1
        ' Declared outside the Using block so the error handler can log it. It holds the row
        ' count, so the log shows whether the update path (above 0) or the insert path (0) was
        ' taken. It stays 0 when the failure came before the count.
        Dim tmp As Decimal
        ' Holds the finished UPDATE or INSERT text, with each value placed directly in it.
        Dim strEx As String

160:    Using cnn2 As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite), _
                       cmm2 As New VistaDBCommand("", cnn2)
            ' The connection must be open before the count. It stays open for the write and, on
            ' insert, for the @@IDENTITY read that follows on the same connection.
            cnn2.Open()

1030:       cmm2.CommandText = "SELECT COUNT(*) FROM AlgaVSAOIStatuss WHERE AlgaVSAOIStatussID = " & AlgaVSAOIStatussID
1040:       tmp = CType(cmm2.ExecuteScalar, Decimal)

1050:       If tmp > 0 Then
1060:           strEx = "UPDATE AlgaVSAOIStatuss " & _
                            "SET   KlientsID = " & PersonalID & _
                            ",  DatumsNo = '" & DatumsNo.ToString("yyyy\-MM\-dd") & "T00:00:00'" & _
                            ",  DatumsLidz = '" & DatumsLidz.ToString("yyyy\-MM\-dd") & "T23:59:59'" & _
                            ",  StatussID = " & StatussID & _
                            "  WHERE AlgaVSAOIStatussID = " & AlgaVSAOIStatussID
1070:           cmm2.CommandText = strEx
1071:           cmm2.ExecuteNonQuery()
1072:           r = AlgaVSAOIStatussID
            Else
1090:           strEx = "INSERT INTO AlgaVSAOIStatuss (KlientsID, DatumsNo, DatumsLidz, StatussID)  " & _
                    "VALUES(  " & PersonalID & _
                    ",  '" & DatumsNo.ToString("yyyy\-MM\-dd") & "T00:00:00'" & _
                    ",  '" & DatumsLidz.ToString("yyyy\-MM\-dd") & "T23:59:59'" & _
                    ",  " & StatussID & " )"
1120:           cmm2.CommandText = strEx
1130:           cmm2.ExecuteNonQuery()
1140:           cmm2.CommandText = "SELECT @@IDENTITY"
1150:           r = CType(cmm2.ExecuteScalar, Integer)
            End If
        End Using

' r is the existing ID after an update, the new identity after an insert, or -1 after an error.
Beigas:
9000:   Return r
        Exit Function

' The handler logs the ID and the count tmp rather than the full values, then sets up the -1
' result.
Err_:
10000:  r = -1
9050:   Kluda("ModuleDB", "AddAlgaVSAOISTatuss" & _
                    ";AlgaVSAOIStatussID: " & AlgaVSAOIStatussID & _
                    " ;tmp: " & tmp _
              , CStr(Erl()), CStr(Err.Number), Err.Source, Err.Description)
9060:   Err.Clear()
        ' Sends the error path back to the single Return with r at -1.
        GoTo Beigas
    End Function


End Module
