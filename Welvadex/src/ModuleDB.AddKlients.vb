' Writes rows to the VistaDB tables ACdetala, Klients and KlientaNotikums. Each Add function first
' counts the rows that match its key, then runs an UPDATE or an INSERT, and returns either the key
' it updated or the identity read with SELECT @@IDENTITY after an insert. Each of these writes
' opens its own connection from cnnArTekosoDB_MultiUserReadWrite, so the calls share no state
' apart from the database. Errors go through On Error to Kluda with the Erl label and return -1,
' or 0 in AddKlients. The event writers refuse a date for which IrBloketsDatums returns True and
' show a message instead; AddTextParameter turns Nothing text into empty strings.
Imports System.Data.Odbc
Imports VistaDB
Imports VistaDB.Provider


Partial Module ModuleDB

    ''' <summary>
    ''' Upserts one ACdetala row keyed by ACdetalaID and returns that ID after an update, the new
    ''' identity after an insert, or -1 when the error handler runs; the ByRef arguments are only
    ''' read.
    ''' </summary>
    Public Function AddACdetala(ByRef ACdetalaID As Integer, ByRef ACID As Integer, ByRef Datums As Date, ByRef Marsruts As String, ByRef Pamatojums As String, ByRef Km As Decimal) As Integer
10:
        ' Any runtime error jumps to ErrorHandler, where Erl reports the last numeric label
        ' passed, so the labels between statements locate the failing step in the log.
        On Error GoTo ErrorHandler
20:
        ' -1 stays the result until a write succeeds, so a failure before either assignment still
        ' yields -1.
        Dim tmp As Integer = -1
        Dim sqlTXT As String
        Dim Ir As Integer
160:
        Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
170:
            Using cmd As New VistaDBCommand("", cnn)
171:
                cnn.Open()

180:
190:
1020:
1030:
                ' The ID is built into the SQL text; an ACdetalaID of 0, or one with no row, gives
                ' a count of 0 and so an insert.
                cmd.CommandText = "SELECT COUNT(*) FROM ACdetala WHERE ACdetalaID = " & ACdetalaID

1035:
                Ir = cmd.ExecuteScalar

1040:
                ' Ir is read again after the write: a count above 0 chooses UPDATE here, and a
                ' count of exactly 0 later triggers the identity read.
                If Ir > 0 Then
1050:
                    sqlTXT = " UPDATE ACDetala SET ACID = @ACID, Datums = @Datums, Marsruts = @Marsruts, Pamatojums = @Pamatojums, Km = @Km  WHERE ACdetalaID = @ACdetalaID"
1060:
                    ' Only the UPDATE text refers to @ACdetalaID, because the INSERT lets the
                    ' database assign the key.
                    cmd.Parameters.Add("@ACdetalaID", VistaDBType.Int).Value = ACdetalaID
1080:
                    tmp = ACdetalaID
1090:
                Else
1100:
                    sqlTXT = "INSERT INTO ACdetala (ACID, Datums,  Marsruts, Pamatojums, Km) VALUES (@ACID, @Datums, @Marsruts, @Pamatojums, @Km)"
1140:
                End If

1150:
                cmd.CommandText = sqlTXT
1160:
                ' The five value parameters are added once, after the command text is chosen,
                ' because both statements use the same names.
                cmd.Parameters.Add("@ACID", VistaDBType.Int).Value = ACID

1170:
                ' DateTime2 stores Datums with the time of day it was given, unlike the event
                ' writers below, which force 15:00.
                cmd.Parameters.Add("@Datums", VistaDBType.DateTime2).Value = Datums

1180:
                cmd.Parameters.Add("@Marsruts", VistaDBType.NVarChar).Value = Marsruts

1190:
                cmd.Parameters.Add("@Pamatojums", VistaDBType.NVarChar).Value = Pamatojums

1200:
                cmd.Parameters.Add("@Km", VistaDBType.Decimal).Value = Km

1300:
                cmd.ExecuteNonQuery()
1310:
                If Ir = 0 Then
1320:
                    ' SELECT @@IDENTITY on the same open connection returns the identity produced
                    ' by the INSERT just run, and that becomes the result.
                    cmd.CommandText = "SELECT @@IDENTITY"
1330:
                    tmp = cmd.ExecuteScalar

1340:
                End If

1450:
            End Using

        End Using


9000:
        Return tmp

ErrorHandler:

9050:
        ' The message carries tmp, which at that point is -1 or, if the update branch was reached,
        ' the ACdetalaID being updated.
        Kluda("ModuleDB", "Function_AddACdetala -ACdetala=; " & tmp, Erl, Err.Number,
              Err.Source, Err.Description)

9060:
        ' On error -1 is returned.
        tmp = -1
        Err.Clear()
        Return tmp

    End Function

    ''' <summary>
    ''' Upserts a customer by KlientsID. Returns KlientsID on update, or the new identity on insert.
    ''' The result is the implicit function variable, which is 0 until assigned; any logged error
    ''' returns 0. AvotsName is used only in the error log.
    ''' </summary>
    Public Function AddKlients(ByVal AvotsName As String, ByVal KlientsID As Integer, ByVal Tips As Integer, ByVal Tips1 As Integer, ByVal Uzvards As String, ByVal Vards As String, ByVal ValstsID As String, ByVal PastsID As String, ByVal Pilseta As String,
                                        ByVal Iela As String, ByVal NMR As String, ByVal PVN As String, ByVal Banka As String, ByVal BankasID As String, ByVal Konts As String, ByVal KorBanka As String, ByVal KorBankasID As String, ByVal Dokuments As String) As Integer
10:
        ' Cmd and Cnn are created without Using blocks, so both the normal path and the handler
        ' dispose them explicitly.
        On Error GoTo ErrorHandler
20:
        Dim tmp As Integer
25:
        Dim Cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)

26:
        Dim Cmd As New VistaDBCommand("", Cnn)


100:
        Cnn.Open()

110:
        ' The KlientsID is built into the text; 0 or an unknown ID counts 0 rows and leads to an
        ' insert that does not use the passed KlientsID.
        Cmd.CommandText = "SELECT COUNT(*) FROM Klients WHERE KlientsID = " & KlientsID

120:
        ' tmp is the row count, not the result: it chooses the branch here and decides after the
        ' write whether the new identity is read.
        tmp = Cmd.ExecuteScalar()

130:
        If tmp = 0 Then
140:
            ' Tips and Tips1 are integers written straight into the SQL text, while every text
            ' field goes through a named parameter added below.
            Cmd.CommandText = "INSERT Klients (Tips, Tips1, Uzvards, Vards, ValstsID, PastsID, Pilseta, Iela, NMR, PVN, Banka, BankasID, Konts, KorBanka, KorBankasID, Dokuments) VALUES(" & Tips & ", " & Tips1 & ", @Uzvards, @Vards, @ValstsID, @PastsID, @Pilseta, @Iela, @NMR, @PVN, @Banka, @BankasID, @Konts, @KorBanka, @KorBankasID, @Dokuments )"
150:
        Else
160:
            Cmd.CommandText = "UPDATE Klients SET Tips = " & Tips & ", Tips1 = " & Tips1 & ", Uzvards = @Uzvards, Vards = @Vards, ValstsID = @ValstsID, PastsID = @PastsID, Pilseta = @Pilseta, Iela = @Iela, NMR = @NMR, PVN = @PVN, Banka = @Banka, BankasID = @BankasID, Konts = @Konts, KorBanka = @KorBanka, KorBankasID = @KorBankasID, Dokuments = @Dokuments WHERE KlientsID = " & KlientsID
170:
            ' The update branch sets the result now; the insert branch sets it only once the
            ' identity has been read.
            AddKlients = KlientsID
180:
        End If

        ' The parameters are added after the text is chosen because both statements use these
        ' fourteen names; AddTextParameter stores Nothing as an empty string.
        AddTextParameter(Cmd, "@Uzvards", Uzvards)
        AddTextParameter(Cmd, "@Vards", Vards)
        AddTextParameter(Cmd, "@ValstsID", ValstsID)
        AddTextParameter(Cmd, "@PastsID", PastsID)
        AddTextParameter(Cmd, "@Pilseta", Pilseta)
        AddTextParameter(Cmd, "@Iela", Iela)
        AddTextParameter(Cmd, "@NMR", NMR)
        AddTextParameter(Cmd, "@PVN", PVN)
        AddTextParameter(Cmd, "@Banka", Banka)
        AddTextParameter(Cmd, "@BankasID", BankasID)
        AddTextParameter(Cmd, "@Konts", Konts)
        AddTextParameter(Cmd, "@KorBanka", KorBanka)
        AddTextParameter(Cmd, "@KorBankasID", KorBankasID)
        AddTextParameter(Cmd, "@Dokuments", Dokuments)

240:
        Cmd.ExecuteNonQuery()

241:
        If tmp = 0 Then
250:
            Cmd.CommandText = "SELECT @@IDENTITY"
260:
            ' The identity from SELECT @@IDENTITY on this connection is converted to Integer as
            ' the new KlientsID.
            AddKlients = Cmd.ExecuteScalar

261:
        End If
270:
        Cmd.Dispose()
280:
        Cnn.Close()
290:
        Cnn.Dispose()
9010:
        Return AddKlients

ErrorHandler:

9050:
        Kluda("ModuleDB", "Function AddKlients; Avotsname:" & AvotsName, Erl, Err.Number, Err.Source, Err.Description)

9060:
        Err.Clear()
        If Cmd IsNot Nothing Then Cmd.Dispose()
        If Cnn IsNot Nothing Then Cnn.Dispose()
        ' Any failure returns 0, even when the update branch had already set the result to
        ' KlientsID.
        AddKlients = 0
        Return AddKlients
    End Function

    ''' <summary>
    ''' Upserts one KlientaNotikums row by KlientaNotikumsID and returns that ID after an update,
    ''' the new identity after an insert, or -1 for a blocked date or an error.
    ''' </summary>
    Friend Function AddKlientaNotikums(ByRef KlientaNotikumsID As Integer, ByRef KlientsID As Integer, ByRef SDatums As Date, ByRef BDatums As Date, ByRef Teksts As String, ByRef KlientaNotikumsSumma As Decimal, ByRef KlientaNotikumsDokuments As String, ByRef KlientsNotikumsDokumentsNr As String, ByRef KlientsNotikumsKods As String, ByRef ValstsKods As String, ByRef ProfKods As String) As Integer
10:
        On Error GoTo ErrorHandler
20:
        Dim tmp As Integer = -1

110:

200:
        ' Or evaluates both calls. If IrBloketsDatums returns True for the start date or the end
        ' date, nothing is written and -1 is returned after the message.
        If IrBloketsDatums(SDatums) Or IrBloketsDatums(BDatums) Then
            tmp = -1
            MessageBox.Show("ievadītais personas notikums netiek saglabāts, ka norādītais datums ir bloķētā periodā!", WelvadexVersija(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return tmp
        End If
25:
        Dim konts As Decimal
        Dim sqlTXT As String
        Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
26:
            Using cmd As New VistaDBCommand("", cnn)

                cnn.Open()

1010:
1030:
                ' Only a row with this ID whose KlientaNotikumaTips is below '99' counts as
                ' existing; when there is no such row, a new row is inserted.
                cmd.CommandText = "SELECT COUNT(*) FROM KlientaNotikums WHERE KlientaNotikumaTips < '99'  and KlientaNotikumsID = " & KlientaNotikumsID

1040:
                ' konts is a Decimal count; any value above 0 selects the UPDATE.
                konts = Convert.ToDecimal(cmd.ExecuteScalar)

                ' The six text parameters are attached before the branch because the UPDATE and
                ' the INSERT use the same names; KlientsNotikumsKods is stored in
                ' KlientaNotikumaTips.
                AddTextParameter(cmd, "@KlientaNotikumaTeksts", Teksts)
                AddTextParameter(cmd, "@KlientaNotikumaDokuments", KlientaNotikumsDokuments)
                AddTextParameter(cmd, "@KlientaNotikumaDokumentsNr", KlientsNotikumsDokumentsNr)
                AddTextParameter(cmd, "@KlientaNotikumaTips", KlientsNotikumsKods)
                AddTextParameter(cmd, "@ValstsKods", ValstsKods)
                AddTextParameter(cmd, "@ProfKods", ProfKods)

1050:
                If konts > 0 Then
1060:
                    ' Dates are written as literals: the date part of SDatums and BDatums followed
                    ' by T15:00:00, so any time of day passed in becomes 15:00. The sum goes in as
                    ' the text that xmlCiparuParbaude returns. KlientsID is also set, so an update
                    ' can move the event to another client.
                    sqlTXT = "UPDATE KlientaNotikums SET " &
                            "  KlientsID = " & KlientsID &
                            ",  KlientaNotikumaDatums = '" & SDatums.ToString("yyyy\-MM\-dd") & "T15:00:00'" &
                            ",  KlientaNotikumaDatumsBeigas = '" & BDatums.ToString("yyyy\-MM\-dd") & "T15:00:00'" &
                            ",  KlientaNotikumaTeksts = @KlientaNotikumaTeksts" &
                            ",  KlientaNotikumaSumma = " & xmlCiparuParbaude(KlientaNotikumsSumma) &
                            ",  KlientaNotikumaDokuments = @KlientaNotikumaDokuments" &
                            ",  KlientaNotikumaDokumentsNr = @KlientaNotikumaDokumentsNr" &
                            ",  KlientaNotikumaTips = @KlientaNotikumaTips" &
                            ",  ValstsKods = @ValstsKods" &
                            ",  ProfKods = @ProfKods " &
                            " WHERE KlientaNotikumsID = " & KlientaNotikumsID
1070:
                    cmd.CommandText = sqlTXT
1071:
                    cmd.ExecuteNonQuery()
1072:
                    ' The update branch returns the ID it was given without checking how many rows
                    ' changed.
                    tmp = KlientaNotikumsID
1080:
                Else
1090:
                    sqlTXT = "INSERT INTO KlientaNotikums (" & _
                        "KlientsID, " & _
                        "KlientaNotikumaDatums, " & _
                        "KlientaNotikumaDatumsBeigas, " & _
                        "KlientaNotikumaTeksts, " & _
                        "KlientaNotikumaSumma, " & _
                        "KlientaNotikumaDokuments,  " & _
                        "KlientaNotikumaDokumentsNr, " & _
                        "KlientaNotikumaTips, " & _
                        "ValstsKods, " & _
                        "ProfKods  " & _
                        " ) " & _
                        " VALUES(  " & KlientsID & ",  '" & SDatums.ToString("yyyy\-MM\-dd") & "T15:00:00', " & _
                        " '" & BDatums.ToString("yyyy\-MM\-dd") & "T15:00:00', " & _
                        " @KlientaNotikumaTeksts, " & _
                        " " & xmlCiparuParbaude(KlientaNotikumsSumma) & ", " & _
                        " @KlientaNotikumaDokuments, " & _
                        " @KlientaNotikumaDokumentsNr, " & _
                        " @KlientaNotikumaTips, " & _
                        " @ValstsKods, " & _
                        " @ProfKods " & _
                        ")"

1120:
                    cmd.CommandText = sqlTXT
1130:
                    cmd.ExecuteNonQuery()
1140:
                    ' The INSERT and this query run on the same connection, so @@IDENTITY gives
                    ' the ID of the row just inserted.
                    cmd.CommandText = "SELECT @@IDENTITY"

1150:
                    tmp = cmd.ExecuteScalar

1160:
                End If
2250:
            End Using
2260:
        End Using

9000:
        Return tmp

ErrorHandler:
10000:
        tmp = -1
9050:
        ' konts is logged as tmp; it is still 0 if the error came before the count was read.
        Kluda("ModuleDB", "AddKlientaNotikums;KlientaNotikumsID: " & KlientaNotikumsID & " ;tmp: " & konts, Erl, Err.Number,
              Err.Source, Err.Description)

9060:
        Err.Clear()
        Return tmp

    End Function

    ''' <summary>
    ''' Upserts a client event keyed by the pair KlientsID and KlientaNotikumaKods rather than by
    ''' event ID, and returns the row ID, or -1 for a blocked start date or an error.
    ''' </summary>
    Friend Function AddKlientaNotikumsUniKlientsIDunTips(ByRef AvotsName As String,
                                                             ByRef KlientsID As Integer,
                                                             ByRef KlientaNotikumaDatums As Date,
                                                             ByRef KlientaNotikumaKods As String,
                                                             ByRef KlientaNotikumaTeksts As String,
                                                             ByRef KlientaNotikumaDatumsBeigas As Date,
                                                             ByVal KlientaNotikumaSumma As Decimal,
                                                             ByVal KlientaNotikumaDokuments As String,
                                                             ByVal KlientaNotikumaDokumentsNr As String,
                                                             ByVal KlientaNotikumaValstsKods As String,
                                                             ByVal KlientaNotikumaProfKods As String) As Integer
10:
        On Error GoTo ErrorHandler
20:
        Dim tmp As Integer = -1
100:


110:

150:
        Dim sqlTXT As String
        Dim konts As Decimal
25:
        Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
26:
            Using cmd As New VistaDBCommand("", cnn)

                cnn.Open()

290:

300:

320:
                ' The check runs after the connection opens; returning inside the Using blocks
                ' still disposes it.
                If IrBloketsDatums(KlientaNotikumaDatums) Then
330:
                    MessageBox.Show("Nav iespējams klienta notikuma iegrāmatojums vai labojums noblokētā laika periodā." & vbNewLine & "Parametru izmainīšanai skatieties Administratora rīkos !", "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
350:
                    Return tmp
                End If

500:

510:
                ' Takes the date at midnight and adds TimeSerial(15, 0, 0) as an OLE date
                ' fraction, 15 / 24 = 0.625 of a day, so the value becomes that day at 15:00.
                ' Because the argument is ByRef, the caller's variable changes too.
                KlientaNotikumaDatums = Date.FromOADate(DateSerial(Year(KlientaNotikumaDatums), Month(KlientaNotikumaDatums), DateAndTime.Day(KlientaNotikumaDatums)).ToOADate + TimeSerial(15, 0, 0).ToOADate)
520:
                KlientaNotikumaDatumsBeigas = Date.FromOADate(DateSerial(Year(KlientaNotikumaDatumsBeigas), Month(KlientaNotikumaDatumsBeigas), DateAndTime.Day(KlientaNotikumaDatumsBeigas)).ToOADate + TimeSerial(15, 0, 0).ToOADate)

1000:

1020:
                ' The type parameter is added before the count because the COUNT query already
                ' uses it; the UPDATE, the INSERT and the final SELECT all reuse this one
                ' parameter.
                cmd.Parameters.Add("@KlientaNotikumaTips", VistaDBType.NVarChar).Value = KlientaNotikumaKods
                cmd.CommandText = "SELECT COUNT(*) FROM KlientaNotikums WHERE KlientsID = " & KlientsID & " AND KlientaNotikumaTips = @KlientaNotikumaTips"

1030:
                ' Any number of matching rows above zero makes konts positive and selects the
                ' UPDATE.
                konts = cmd.ExecuteScalar

                AddTextParameter(cmd, "@KlientaNotikumaTeksts", KlientaNotikumaTeksts)
                AddTextParameter(cmd, "@KlientaNotikumaDokuments", KlientaNotikumaDokuments)
                AddTextParameter(cmd, "@KlientaNotikumaDokumentsNr", KlientaNotikumaDokumentsNr)
                AddTextParameter(cmd, "@ValstsKods", KlientaNotikumaValstsKods)
                AddTextParameter(cmd, "@ProfKods", KlientaNotikumaProfKods)

1040:
                If konts > 0 Then
1050:
                    ' The WHERE clause matches on the pair, so every row that shares KlientsID and
                    ' the type receives the same values.
                    sqlTXT = "UPDATE KlientaNotikums SET " &
                        "KlientaNotikumaDatums = '" & KlientaNotikumaDatums.ToString("yyyy\-MM\-dd") & "T15:00:00', " &
                        " KlientaNotikumaTeksts = @KlientaNotikumaTeksts, " &
                        " KlientaNotikumaDatumsBeigas = '" & KlientaNotikumaDatumsBeigas.ToString("yyyy\-MM\-dd") & "T15:00:00', " &
                        " KlientaNotikumaSumma = " & xmlCiparuParbaude(KlientaNotikumaSumma) & ", " &
                        " KLientaNotikumaDokuments = @KlientaNotikumaDokuments, " &
                        " KlientaNotikumaDokumentsNr = @KlientaNotikumaDokumentsNr, " &
                        " ValstsKods = @ValstsKods, " &
                        " ProfKods = @ProfKods " &
                        " WHERE KlientsID = " & KlientsID & " AND " &
                        " KlientaNotikumaTips = @KlientaNotikumaTips"
1080:
                Else
1090:
                    sqlTXT = "INSERT INTO KlientaNotikums (KlientsID, KlientaNotikumaDatums, KlientaNotikumaTips, " &
                        " KlientaNotikumaTeksts, KlientaNotikumaDatumsBeigas, KlientaNotikumaSumma, " &
                        " KlientaNotikumaDokuments, KlientaNotikumaDokumentsNr, ValstsKods, ProfKods)" &
                        " VALUES( " & KlientsID & " , '" & KlientaNotikumaDatums.ToString("yyyy\-MM\-dd") & "T15:00:00' , @KlientaNotikumaTips, " &
                        "@KlientaNotikumaTeksts, " &
                        "'" & KlientaNotikumaDatumsBeigas.ToString("yyyy\-MM\-dd") & "T15:00:00' , " &
                        xmlCiparuParbaude(KlientaNotikumaSumma) & ", " &
                        "@KlientaNotikumaDokuments, " &
                        "@KlientaNotikumaDokumentsNr, " &
                        "@ValstsKods, " &
                        "@ProfKods)"

1100:
                End If

1120:
                cmd.CommandText = sqlTXT

2230:
                ' One ExecuteNonQuery serves both branches, since sqlTXT holds whichever statement
                ' was chosen.
                cmd.ExecuteNonQuery()
2231:
                ' After an update the ID of a row with the pair is read; after an insert, the new
                ' identity. A non-numeric result gives -1.
                If konts > 0 Then
                    cmd.Parameters.AddWithValue("@KlientsID", KlientsID)
                    ' ExecuteScalar takes the first column of the first row, so when several rows
                    ' share the pair, one of their IDs is returned.
                    cmd.CommandText = "SELECT KlientaNotikumsID FROM KlientaNotikums WHERE KlientsID = @KlientsID AND KlientaNotikumaTips = @KlientaNotikumaTips"
                Else
                    cmd.CommandText = "SELECT @@IDENTITY"
                End If
                Dim idValue As Object = cmd.ExecuteScalar
                If IsNumeric(idValue) Then
                    tmp = idValue
                Else
                    tmp = -1
                End If


2240:
2260:
            End Using
        End Using

9000:
        Return tmp

ErrorHandler:
10000:
        tmp = -1
9050:
        ' The log message carries AvotsName, the client ID and the three codes, under a source
        ' name that differs from the one the other functions here use.
        Kluda("cls_Zalktis_DB", "AddKlientaNotikumsUniKlientsIDunTips; AvotsName:" & AvotsName & " ;KlientsID:" & KlientsID & "; Kods:" & KlientaNotikumaKods & "; ValstsKods:" & KlientaNotikumaValstsKods & "; ProfKods:" & KlientaNotikumaProfKods, Erl, Err.Number,
              Err.Source, Err.Description)

9060:
        Err.Clear()
        Return tmp

    End Function

    ''' <summary>
    ''' Upserts an event keyed by both KlientaNotikumsID and KlientsID, passing every value as a
    ''' typed parameter, and returns the event ID, the new identity, or -1 for a blocked start date
    ''' or an error.
    ''' </summary>
    Public Function AddKlientaNotikumsUniKlientsIDunKlientaNotikumsID(ByRef AvotsName As String,
                                                             ByRef KlientaNotikumsID As Integer,
                                                             ByRef KlientsID As Integer,
                                                             ByRef KlientaNotikumaDatums As Date,
                                                             ByRef KlientaNotikumaTips As Integer,
                                                             ByRef KlientaNotikumaTeksts As String,
                                                             ByRef KlientaNotikumaDatumsBeigas As Date,
                                                             ByVal KlientaNotikumaSumma As Decimal,
                                                             ByVal KlientaNotikumaDokuments As String,
                                                             ByVal KlientaNotikumaDokumentsNr As String) As Integer
10:
        On Error GoTo ErrorHandler

20:
        Dim tmp As Integer = -1

100:
110:

150:
160:
        Dim sqlTXT As String
        Dim Kontrole As Decimal
        Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
170:
            Using cmd As New VistaDBCommand("", cnn)


290:

300:
320:
                ' The check runs before cnn.Open, so a blocked date returns without opening the
                ' connection.
                If IrBloketsDatums(KlientaNotikumaDatums) Then
330:
                    MessageBox.Show("Nav iespējams klienta notikuma iegrāmatojums vai labojums noblokētā laika periodā." & vbNewLine & "Parametru izmainīšanai skatieties Administratora rīkos !", "Welvadex", MessageBoxButtons.OK, MessageBoxIcon.Hand)
350:
                    Return tmp
                End If

500:

510:
                ' Same 15:00 normalisation as above; here the resulting values are sent as
                ' DateTime parameters, so the stored time is 15:00.
                KlientaNotikumaDatums = Date.FromOADate(DateSerial(Year(KlientaNotikumaDatums), Month(KlientaNotikumaDatums), DateAndTime.Day(KlientaNotikumaDatums)).ToOADate + TimeSerial(15, 0, 0).ToOADate)
520:
                KlientaNotikumaDatumsBeigas = Date.FromOADate(DateSerial(Year(KlientaNotikumaDatumsBeigas), Month(KlientaNotikumaDatumsBeigas), DateAndTime.Day(KlientaNotikumaDatumsBeigas)).ToOADate + TimeSerial(15, 0, 0).ToOADate)

1000:

1010:
                cnn.Open()

1020:
                ' Both IDs must match: an event ID that belongs to another client counts 0, and a
                ' new row is inserted for KlientsID.
                cmd.CommandText = "SELECT COUNT(*) FROM KlientaNotikums WHERE KlientsID = " & KlientsID &
                    " AND KlientaNotikumsID = " & KlientaNotikumsID
1030:
                Kontrole = cmd.ExecuteScalar

1040:
                If Kontrole > 0 Then
1050:
                    ' KlientsID appears only in the WHERE clause, so this update cannot move the
                    ' event to another client.
                    sqlTXT = "UPDATE KlientaNotikums SET " &
                    "KlientaNotikumaDatums = @KlientaNotikumaDatums, " & _
                    "KlientaNotikumaTips = @KlientaNotikumaTips, " & _
                    "KlientaNotikumaTeksts = @KlientaNotikumaTeksts, " & _
                    "KlientaNotikumaDatumsBeigas = @KlientaNotikumaDatumsBeigas, " & _
                    "KlientaNotikumaSumma = @KlientaNotikumaSumma, " & _
                    "KlientaNotikumaDokuments =@KlientaNotikumaDokuments, " & _
                    "KlientaNotikumaDokumentsNr = @KlientaNotikumaDokumentsNr " & _
                    "WHERE KlientsID = @KlientsID AND KlientaNotikumsID = " & KlientaNotikumsID
1060:
                    tmp = KlientaNotikumsID
1080:
                Else
1090:
                    sqlTXT = "INSERT INTO KlientaNotikums " & _
                        "(KlientsID, KlientaNotikumaDatums, KlientaNotikumaTips, " & _
                        "KlientaNotikumaTeksts, KlientaNotikumaDatumsBeigas, KlientaNotikumaSumma, " & _
                        "KlientaNotikumaDokuments, KlientaNotikumaDokumentsNr) " & _
                        "VALUES(@KlientsID, @KlientaNotikumaDatums, @KlientaNotikumaTips, " & _
                        "@KlientaNotikumaTeksts, @KlientaNotikumaDatumsBeigas, @KlientaNotikumaSumma, " & _
                        "@KlientaNotikumaDokuments, @KlientaNotikumaDokumentsNr)"
1100:
                End If

1120:
                cmd.CommandText = sqlTXT

1125:
                ' The eight parameters are declared here and filled below; both statements use all
                ' eight names, so each one must match the SQL text.
                cmd.Parameters.Add("@KlientsID", VistaDBType.Int)
1130:
                cmd.Parameters.Add("@KlientaNotikumaDatums", VistaDBType.DateTime)
1140:
                ' Here the type is an Int parameter, whereas the pair-keyed writer above passes it
                ' as NVarChar.
                cmd.Parameters.Add("@KlientaNotikumaTips", VistaDBType.Int)

1150:
                cmd.Parameters.Add("@KlientaNotikumaTeksts", VistaDBType.NVarChar)
1160:
                cmd.Parameters.Add("@KlientaNotikumaDatumsBeigas", VistaDBType.DateTime)
1170:
                cmd.Parameters.Add("@KlientaNotikumaSumma", VistaDBType.Decimal)
1180:
                cmd.Parameters.Add("@KlientaNotikumaDokuments", VistaDBType.NVarChar)
1190:
                cmd.Parameters.Add("@KlientaNotikumaDokumentsNr", VistaDBType.NVarChar)

1250:
                cmd.Parameters.Item("@KlientsID").Value = KlientsID

1251:
                cmd.Parameters.Item("@KlientaNotikumaDatums").Value = KlientaNotikumaDatums

1252:
                cmd.Parameters.Item("@KlientaNotikumaTips").Value = KlientaNotikumaTips

1260:
                cmd.Parameters.Item("@KlientaNotikumaTeksts").Value = KlientaNotikumaTeksts

1270:
                cmd.Parameters.Item("@KlientaNotikumaDatumsBeigas").Value = KlientaNotikumaDatumsBeigas

1280:
                cmd.Parameters.Item("@KlientaNotikumaSumma").Value = KlientaNotikumaSumma
1290:
                cmd.Parameters.Item("@KlientaNotikumaDokuments").Value = KlientaNotikumaDokuments

1300:
                cmd.Parameters.Item("@KlientaNotikumaDokumentsNr").Value = KlientaNotikumaDokumentsNr

2230:
                cmd.ExecuteNonQuery()

2231:
                ' A Kontrole of 0 means the INSERT ran, so the identity is read; after an update,
                ' tmp already holds KlientaNotikumsID.
                If Kontrole = 0 Then
2232:
                    cmd.CommandText = "SELECT @@IDENTITY"

2233:
                    tmp = cmd.ExecuteScalar

2240:
                End If

2250:
            End Using

2260:
        End Using

9000:
        Return tmp

ErrorHandler:
10000:
        tmp = -1
9050:
        Kluda("ModuleDB", "Function_AddKlientaNotikumsUniKlientsIDunKlientaNotikumsID; AvotsName:" & AvotsName & " ;KlientsID:" & KlientsID & "; KlientaNotikumsID:" & KlientaNotikumsID, Erl, Err.Number,
              Err.Source, Err.Description)

9060:
        Err.Clear()
        Return tmp

    End Function

    ''' <summary>
    ''' Adds a named NVarChar parameter and stores Nothing as an empty string, so the column
    ''' receives an empty string rather than NULL.
    ''' </summary>
    Private Sub AddTextParameter(ByVal cmd As VistaDBCommand, ByVal name As String, ByVal value As String)
        cmd.Parameters.Add(name, VistaDBType.NVarChar).Value = If(value, String.Empty)
    End Sub

    ''' <summary>
    ''' The KlientsID of the company's own client record (Tips 0), whose structural units are the
    ''' clients of Tips 10 with Tips1 set to it; 0 while there is none.
    ''' </summary>
    Public Function PasuPersonasKlientsID() As Integer
        ' Concatenating the scalar with "" turns Nothing into an empty string, which Val reads as
        ' 0; otherwise the smallest KlientsID with Tips 0 is returned.
        Return Val(Zalktis_DAL.DAL.SelectScalar("ModuleDB.PasuPersonasKlientsID", "SELECT TOP 1 KlientsID FROM Klients WHERE Tips = 0 ORDER BY KlientsID") & "")
    End Function

End Module
