' Creates and maintains the program's VistaDB database files. DBcreate builds a new database file
' with its starting tables and rows, and DB_Pakot packs an existing file through the DDA engine.
' The Add functions insert or update rows through the module's multi-user connection string, and
' Csql strips characters from text pasted straight into SQL. Each function traps errors with On
' Error GoTo and passes Erl and the error details to Kluda. A failure shows in the return value:
' False for the Boolean functions, and for the Add functions -1 unless a row ID was already
' assigned.
Imports VistaDB.DDA
Imports VistaDB.Provider
Partial Module ModuleDB


  ''' <summary>
  ''' Returns True only when every statement below has run. If the file already exists it shows a
  ''' warning and returns False without touching the file. The first command text creates the file
  ''' at FailaCels with the PASSWORD clause and also creates the Klients table; apostrophes in the
  ''' path are doubled so the quoted SQL literal stays intact.
  ''' </summary>
  Public Function DBcreate(ByVal FailaCels As String) As Boolean


    'Funkcija sagatavo jaunu sistēmas DB.

10: On Error GoTo Err_Renamed

200:    If System.IO.File.Exists(FailaCels) Then

210:      MessageBox.Show("Nevar izveidot jaunu datbāzes failu esošās vietā! Izvēlies citu faila vārdu vai vietu uz diska!", "Neizpildāmā operācija", MessageBoxButtons.OK, MessageBoxIcon.Error)

230:      Exit Function

    End If

1000:   Using DB As New VistaDBConnection("Open Mode = ExclusiveReadWrite")
1010:     Using cmd As New VistaDBCommand("", DB)

1100:       cmd.CommandText = "CREATE DATABASE '" & Replace(FailaCels, "'", "''") & "', PASSWORD " & PendingText & ";CREATE TABLE Klients (KlientsID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, Tips Int NOT NULL, Tips1 Int NOT NULL, Uzvards NVarchar(255) NOT NULL, Vards NVarchar(255), ValstsID NVarchar(2), PastsID NVarchar(255), Pilseta NVarchar(255), Iela NVarchar(255), NMR NVarchar(255), PVN NVarchar(255), Banka NVarchar(255), BankasID NVarchar(255), Konts NVarchar(255), KorBanka NVarchar(255), KorBankasID NVarchar(255), Dokuments NVarchar(255) )"

1110:       cmd.ExecuteNonQuery()

1111:       cmd.CommandText = "CREATE TABLE KlientaNotikums (KlientaNotikumsID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, KlientsID Int NOT NULL, KlientaNotikumaDatums DateTime NOT NULL, KlientaNotikumaTips Int NOT NULL, KlientaNotikumaTeksts NVarchar(255) NOT NULL )"

1112:       cmd.ExecuteNonQuery()

1120:       cmd.CommandText = "CREATE TABLE Atslega (AtslegaID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, Kods NVarchar(255) NOT NULL, Vertiba NVarchar(255) NOT NULL)"


1130:       cmd.ExecuteNonQuery()
1140:       cmd.CommandText = "INSERT INTO Atslega (Kods, Vertiba) VALUES ('versija','0')"
1150:       cmd.ExecuteNonQuery()

1160:       cmd.CommandText = "CREATE TABLE Hrono (HronoID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, GadaID Int NOT NULL, Kontets Int NOT NULL, IerDatums DateTime NOT NULL, Dokdatums DateTime NOT NULL, DokNosaukums NVarchar(255), DokSerija NVarchar(255), DokNumurs NVarchar(255), DokTips Int NOT NULL, DokKlientsID Int NOT NULL, AnalitRegNr NVarchar(255), Pamatojums NVarchar(255) )"

1170:       cmd.ExecuteNonQuery()

1180:       cmd.CommandText = "CREATE TABLE HronoGram (HronoGramID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, HronoID Int NOT NULL, Summa Decimal NOT NULL, IenemIzdevTips Int NOT NULL, PVNRezims Int NOT NULL )"

1190:       cmd.ExecuteNonQuery()

1200:       cmd.CommandText = "CREATE TABLE SistemZurnals (SistemZurnalsID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, SistemDatums DateTime NOT NULL, Lietotajs NVarchar(255) NOT NULL, Apraksts NVarchar(255) NOT NULL )"

1210:       cmd.ExecuteNonQuery()

1220:       cmd.CommandText = "INSERT INTO Sistemzurnals (SistemDatums,Lietotajs,Apraksts) VALUES (GetDate(),'Welvadex','Izveidota jauna tukša datubāze" & Csql(FailaCels) & "')"
1230:       cmd.ExecuteNonQuery()

1240:       cmd.CommandText = "CREATE TABLE Log (LogID Int NOT NULL IDENTITY(1,1) PRIMARY KEY, HronoID Int NOT NULL, Operacija Int NOT NULL, OpSummaLVL Decimal NOT NULL, IerLietotajs NVarchar(255) NOT NULL, IerDatums DateTime NOT NULL )"
1260:       cmd.ExecuteNonQuery()

1270:     End Using
1271:   End Using

        ' Reached only when every CREATE and INSERT statement has succeeded.
        DBcreate = True
6000:   Exit Function

' Any failure after the existence check lands here. The error is reported and the partly built
' file is deleted, so a retry with the same path is not blocked by the check at the top. The
' function then returns its default False.
Err_Renamed:

9006:   Kluda("Module2", "DBcreate", Erl(), Err.Number, Err.Source, Err.Description)


9007:   System.IO.File.Delete(FailaCels)

  End Function
  ''' <summary>
  ''' Packs the database file named by Fails in place, using the module password and a DDA engine
  ''' opened for this call. Avots appears only in the error text, and Fails is only read. Returns
  ''' True after the pack; on error the engine is disposed, the error is reported and False is
  ''' returned.
  ''' </summary>
  Public Function DB_Pakot(ByRef Fails As String, ByVal Avots As String) As Boolean

10: On Error GoTo Err_Renamed

20:
30:     DB_Pakot = False
100:    Dim ddaEngine As IVistaDBDDA = VistaDBEngine.Connections.OpenDDA()
120:    ddaEngine.PackDatabase(Fails, PendingText, False, Nothing)
160:    ddaEngine.Dispose()
170:    DB_Pakot = True

    ' A forced full collection followed by waiting for finalizers lets objects left by the pack
    ' finalize before the function returns. This runs only on the success path.
    System.GC.Collect(2, GCCollectionMode.Forced)
    System.GC.WaitForPendingFinalizers()

9010:   Exit Function

Err_Renamed:

    ' ddaEngine is Nothing when OpenDDA itself failed, so the check avoids a second error inside
    ' the handler.
    If ddaEngine IsNot Nothing Then ddaEngine.Dispose()
9050:   Kluda("ModuleDB", "Function DB_Pakot:" & Fails & ", avots:" & Avots, Erl(), Err.Number, Err.Source, Err.Description)


9060:   Err.Clear()


9070:   Return False

  End Function










  ''' <summary>
  ''' Returns txt trimmed, with apostrophes removed, semicolons turned into colons and equals signs
  ''' turned into minus signs, so the text can sit inside a quoted SQL literal. Example: " it's; x=1
  ''' " becomes "its: x-1". Blank or all-space input returns an empty string right after the trim.
  ''' </summary>
  Public Function Csql(ByVal txt As String) As String
    'Viena teikuma ietvaros novērš vairākas iespējies kļūdas.
    'Nosaukta kā CSQL, jo precīzāk būtu csqlLike

10: On Error GoTo Err_Renamed

20:
100:    Csql = Trim(txt)


110:    If Len(Csql) = 0 Then Exit Function


120:    Csql = Replace(Csql, "'", "")
130:    Csql = Replace(Csql, ";", ":")
140:    Csql = Replace(Csql, "=", "-")

150:


9010:   Exit Function


' On error, Kluda reports it, the error is cleared, and the value built so far is returned.
Err_Renamed:

9050:   Kluda("ModuleDB", "Function Csql", Erl, Err.Number, Err.Source, Err.Description)


9060:   Err.Clear()

  End Function


  ''' <summary>
  ''' Saves one receipt record as a header row in KvitsIzlietojums and a detail row in
  ''' KvitsIzlietojumsDetal. If a header with KvitsIzlietojumsID exists, both tables are updated by
  ''' that ID. Otherwise a new header is inserted, and its identity becomes the KvitsIzlietojumsID
  ''' of a new detail row. Returns the header ID, or -1 when validation stops the call or an error
  ''' occurs before an ID is known.
  ''' </summary>
  Public Function AddKvitsIzlietojums(ByVal KvitsIzlietojumsID As Integer,
                                      ByVal IesniedzejaVeids As String, ByVal KvisuVeids As String, ByVal Grupa As String, ByVal DatumsReg As Date,
                                      ByVal DatumsIzrakstisanas As Date, ByVal Serija As String, ByVal NumursNo As Integer, ByVal NumursLidz As Integer,
                                      ByVal Summa As Decimal, ByVal VardsUzvards As String, ByVal PersonasKods As String, ByVal Hash As String,
                                      ByVal Pakalpojums As String, ByVal UzGID As Integer, ByVal Daudzums As Decimal, ByVal Cena As Decimal,
                                      ByVal Vertiba As Decimal, ByVal Atlaides As Decimal, ByVal PvnLikme As Integer, ByVal PvnSumma As Decimal,
                                      ByVal Summa_1 As Decimal) As Integer

    'Funkcija jaunu rēķina rindu ievada vai labo rēķinu datubāzes tabulā KvitsIzlietojums un tabulā KvitsIzlietojumsDetal datubāzē.
    'Funkcijas parametrs KvitsIzlietojumsID nodod pavaddruku vai rēķina ID datubāzē

    ' Paveikts atgriezts KvitsIzlietojumID


10: On Error GoTo Err_Renamed

20:    AddKvitsIzlietojums = -1


140:

240:    If IesniedzejaVeids <> "V" And IesniedzejaVeids <> "C" Then
250:      Msg.DMsg.ShowMessage(WelvadexVersija, "Nevar veikt ierakstu tabula KvitsIzlietojums, ko laukam IesniedzejaVeids nav pareizas vērtības V vai C." & Environment.NewLine & "IesniedzejVeids = " & IesniedzejaVeids, Msg.DMsg.MsgButtons.Aizvērt, Msg.DMsg.MsgIcons.Kluda, "")
260:      Exit Function
    End If
    ' Each check here shows a message and leaves with -1 before any database work, so nothing is
    ' written for an invalid code.
    If KvisuVeids <> "E" And KvisuVeids <> "P" Then
      Msg.DMsg.ShowMessage(WelvadexVersija, "Nevar veikt ierakstu tabula KvitsIzlietojums, ko laukam Kvisuveids nav pareizas vērtības E vai P." & Environment.NewLine & "KvisuVeids = " & KvisuVeids, Msg.DMsg.MsgButtons.Aizvērt, Msg.DMsg.MsgIcons.Kluda, "")
      Exit Function
    End If
    If Grupa <> "I" And Grupa <> "A" Then
      Msg.DMsg.ShowMessage(WelvadexVersija, "Nevar veikt ierakstu tabula KvitsIzlietojums, ko laukam Grupa nav pareizas vērtības I vai A." & Environment.NewLine & "Grupa = " & Grupa, Msg.DMsg.MsgButtons.Aizvērt, Msg.DMsg.MsgIcons.Kluda, "")
      Exit Function
    End If
    ' Only the VAT rates 0, 12 and 21 pass; a rate of 5, for example, is rejected.
    If PvnLikme <> 0 And PvnLikme <> 12 And PvnLikme <> 21 Then
      Msg.DMsg.ShowMessage(WelvadexVersija, "Nevar veikt ierakstu tabula KvitsIzlietojums, ko laukam PvnLime nav pareizas vērtības 0, 12 vai 21." & Environment.NewLine & "PvnLikme = " & PvnLikme, Msg.DMsg.MsgButtons.Aizvērt, Msg.DMsg.MsgIcons.Kluda, "")
      Exit Function
    End If

    ' If Serija is Nothing, this line raises an error that goes to the handler, which also returns
    ' -1.
    If Serija.Length > 3 Then
      Msg.DMsg.ShowMessage(WelvadexVersija, "Nevar veikt ierakstu tabula KvitsIzlietojums, jo laukam Serija vētība par garu, jabūt līdz 3 zīmēm." & Environment.NewLine & "Serija = '" & Serija & "'", Msg.DMsg.MsgButtons.Aizvērt, Msg.DMsg.MsgIcons.Kluda, "")
      Exit Function
    End If
    ' Counts digits through the text form: 999999 passes, while 1000000 has seven characters and
    ' is rejected. A minus sign counts as a character.
    If NumursNo.ToString.Length > 6 Then
      Msg.DMsg.ShowMessage(WelvadexVersija, "Nevar veikt ierakstu tabula KvitsIzlietojums, jo laukam NumursNo vētība par garu, jabūt līdz 6 zīmēm." & Environment.NewLine & "NumursNo = '" & NumursNo & "'", Msg.DMsg.MsgButtons.Aizvērt, Msg.DMsg.MsgIcons.Kluda, "")
      Exit Function
    End If
    ' For kind V the range collapses to a single number, so any NumursLidz passed in is ignored.
    If IesniedzejaVeids = "V" Then NumursLidz = NumursNo
    ' IsNumeric rejects a code with a hyphen between its digit groups.
    If Not IsNumeric(PersonasKods) Then
      Msg.DMsg.ShowMessage(WelvadexVersija, "Nevar veikt ierakstu tabula KvitsIzlietojums, jo laukam PersonasKods jāsastāv tikai no cipariem, bez domuzīmes." & Environment.NewLine & "PersonasKods = '" & PersonasKods & "'", Msg.DMsg.MsgButtons.Aizvērt, Msg.DMsg.MsgIcons.Kluda, "")
      Exit Function
    End If


1010:   Using conn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
1011:    Using cmd As New VistaDBCommand("", conn)
1012:       conn.Open()

1020:      '-------Kvitsizlietojums

1030:      cmd.CommandText = "SELECT COUNT(*) FROM KvitsIzlietojums WHERE KvitsIzlietojumsID = " & KvitsIzlietojumsID
1040:      If CInt(cmd.ExecuteScalar) > 0 Then
          ' UPDATE
2100:         cmd.CommandText = " UPDATE KvitsIzlietojums  SET " _
              & " IesniedzejaVeids = @IesniedzejaVeids, " _
              & " KvisuVeids = @KvisuVeids, " _
              & " Grupa = @Grupa, " _
              & " DatumsReg = '" & DatumsReg.ToString("yyyy\-MM\-dd") & "T15:00:00', " _
              & " DatumsIzrakstisanas = '" & DatumsIzrakstisanas.ToString("yyyy\-MM\-dd") & "T15:00:00', " _
              & " Serija = @Serija, " _
              & " NumursNo = " & NumursNo.ToString & ", " _
              & " NumursLidz = " & NumursLidz.ToString & ", " _
              & " Summa = " & xmlCiparuParbaude(Apalot(Summa)) & "," _
              & " VardsUzvards = @VardsUzvards, " _
              & " Personaskods = @PersonasKods," _
              & " Hash = @Hash" _
              & " WHERE KvitsIzlietojumsID = " & KvitsIzlietojumsID
              ' The same command object runs every statement, so the previous parameters are
              ' cleared first. Text fields are bound as parameters, while dates and numbers are
              ' written into the SQL text, dates with the fixed time 15:00.
              cmd.Parameters.Clear()
              cmd.Parameters.AddWithValue("@IesniedzejaVeids", IesniedzejaVeids)
              cmd.Parameters.AddWithValue("@KvisuVeids", KvisuVeids)
              cmd.Parameters.AddWithValue("@Grupa", Grupa)
              cmd.Parameters.AddWithValue("@Serija", Serija)
              ' Names are cut to 250 characters and personal codes to 50 before binding, and a
              ' Nothing hash is stored as an empty string.
              cmd.Parameters.AddWithValue("@VardsUzvards", Left(VardsUzvards, 250))
              cmd.Parameters.AddWithValue("@PersonasKods", Left(PersonasKods, 50))
              cmd.Parameters.AddWithValue("@Hash", If(Hash, String.Empty))
2110:         cmd.ExecuteNonQuery()

          'tabla KvitsIzlietojumsDetal

2200:         cmd.CommandText = " UPDATE KvitsIzlietojumsDetal  SET " _
              & " Pakalpojums = @Pakalpojums, " _
              & " UzGID = '" & UzGID & "', " _
              & " Daudzums = " & xmlCiparuParbaude(Apalot(Daudzums)) & "," _
              & " Cena = " & xmlCiparuParbaude(Apalot(Cena)) & "," _
              & " Vertiba = " & xmlCiparuParbaude(Apalot(Vertiba)) & "," _
              & " Atlaides = " & xmlCiparuParbaude(Apalot(Atlaides)) & "," _
              & " PvnLikme = " & PvnLikme & "," _
              & " PvnSumma = " & xmlCiparuParbaude(Apalot(PvnSumma)) & "," _
              & " Summa = " & xmlCiparuParbaude(Apalot(Summa_1)) _
              & " WHERE KvitsIzlietojumsID = " & KvitsIzlietojumsID
              cmd.Parameters.Clear()
              ' Only the service text is a parameter in the detail update. UzGID, the amounts and
              ' the rate go into the SQL text, the amounts after Apalot and xmlCiparuParbaude.
              cmd.Parameters.AddWithValue("@Pakalpojums", Left(Pakalpojums, 250))
2210:         cmd.ExecuteNonQuery()
              ' The update branch returns the caller's ID unchanged.
              AddKvitsIzlietojums = KvitsIzlietojumsID

2090:      Else
          ' INSERT
1050:         cmd.CommandText = "INSERT INTO KvitsIzlietojums (IesniedzejaVeids, KvisuVeids, Grupa, DatumsReg, DatumsIzrakstisanas, Serija, " _
                                & "NumursNo, NumursLidz, Summa, VardsUzvards, PersonasKods, Hash) " _
                                & " VALUES (@IesniedzejaVeids, @KvisuVeids, @Grupa, '" & DatumsReg.ToString("yyyy\-MM\-dd") & "T15:00:00', '" _
                                & DatumsIzrakstisanas.ToString("yyyy\-MM\-dd") & "T15:00:00', @Serija, '" & Left(NumursNo.ToString, 6) & "', '" & Left(NumursLidz.ToString, 6) & "', " & xmlCiparuParbaude(Apalot(Summa)) & ", @VardsUzvards, " _
                                & "@PersonasKods, @Hash)"
              ' For a new header, the range numbers are written as quoted text cut to six
              ' characters, after the length check above has already run.
              cmd.Parameters.Clear()
              cmd.Parameters.AddWithValue("@IesniedzejaVeids", IesniedzejaVeids)
              cmd.Parameters.AddWithValue("@KvisuVeids", KvisuVeids)
              cmd.Parameters.AddWithValue("@Grupa", Grupa)
              cmd.Parameters.AddWithValue("@Serija", Serija)
              cmd.Parameters.AddWithValue("@VardsUzvards", Left(VardsUzvards, 250))
              cmd.Parameters.AddWithValue("@PersonasKods", Left(PersonasKods, 50))
              cmd.Parameters.AddWithValue("@Hash", If(Hash, String.Empty))
1060:         cmd.ExecuteNonQuery()

1070:         cmd.CommandText = "SELECT @@IDENTITY"
              ' SELECT @@IDENTITY takes no parameters, so the list is emptied before the new
              ' header ID is read. The scalar result is converted to Integer on assignment.
              cmd.Parameters.Clear()
1080:         AddKvitsIzlietojums = cmd.ExecuteScalar

1090:         cmd.CommandText = "INSERT INTO KvitsIzlietojumsDetal (KvitsIzlietojumsID, Pakalpojums, UzGID, Daudzums, Cena, Vertiba, Atlaides, PvnLikme, PvnSumma, Summa) " _
                                & " VALUES (" & AddKvitsIzlietojums & ", @Pakalpojums, " & UzGID & ", " & xmlCiparuParbaude(Apalot(Daudzums)) & "," _
                                & xmlCiparuParbaude(Apalot(Cena)) & "," & xmlCiparuParbaude(Apalot(Vertiba)) & "," & xmlCiparuParbaude(Apalot(Atlaides)) & "," & PvnLikme & "," _
                                & xmlCiparuParbaude(Apalot(PvnSumma)) & "," & xmlCiparuParbaude(Apalot(Summa_1)) & ")"
              ' The detail row is linked by the header ID just read. If this insert fails, the
              ' handler returns that ID rather than -1.
              cmd.Parameters.Clear()
              cmd.Parameters.AddWithValue("@Pakalpojums", Left(Pakalpojums, 250))
1100:         cmd.ExecuteNonQuery()

2240:      End If
2250:    End Using
2260:   End Using
9000:   Exit Function

' The returned value is whatever was assigned before the error: -1 up to the identity read, and
' the header ID after it.
Err_Renamed:

9050:   Kluda("ModuleDB.vb", "AddKvitsIzlietojums -" & AddKvitsIzlietojums & "; " & AddKvitsIzlietojums.ToString, Erl(), Err.Number, Err.Source, Err.Description)

9060:   Err.Clear()

  End Function

  ''' <summary>
  ''' Inserts a row into AC when no row has the given ACID and returns the new identity; otherwise
  ''' it updates that row and returns ACID. Dates are stored with the fixed time 15:00, numbers pass
  ''' through xmlCiparuParbaude into the SQL text, and text fields are bound as parameters. The
  ''' ByRef arguments are only read. The connection is closed by hand on both the normal path and
  ''' the error path.
  ''' </summary>
  Public Function AddAC(ByRef ACID As Integer, ByRef SDatums As Date, ByRef BDatums As Date, ByRef Numurs As String, ByRef PersonalID As Integer, ByRef Auto As String, ByRef AutoNr As String, ByRef Sakumskm As Decimal, ByRef Degviela As String, ByRef SDegviela As Decimal, ByRef BDegviela As Decimal, ByRef SanDegviela As Decimal, ByRef IzlDegviela As Decimal, ByVal Piezimes As String) As Integer

    'Funkcija jaunu ierakstu ievada vai labo datubāzes tabulā AC.

    ' Atgriež ieraksta ACID.


10: On Error GoTo Err_Renamed

20:   AddAC = -1

160:   Dim conn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
170:   Dim cmd As New VistaDBCommand("", conn)


180:   conn.Open()

1020:   '-------AC
1030:   cmd.CommandText = "SELECT COUNT(*) FROM AC WHERE ACID = " & ACID
1040:   If Not (CInt(cmd.ExecuteScalar) > 0) Then
1050:     cmd.CommandText = "INSERT INTO AC (SDatums, BDatums,  Numurs, PersonalID, Auto, AutoNr, Sakumskm, Degviela, SDegviela," _
     & " BDegviela, SanDegviela, IzlDegviela, Piezimes)" _
     & " VALUES ('" & SDatums.ToString("yyyy\-MM\-dd") & "T15:00:00" & "', '" & BDatums.ToString("yyyy\-MM\-dd") & "T15:00:00" & "', @Numurs, " & PersonalID & ", @Auto, @AutoNr, " & xmlCiparuParbaude(Sakumskm) & ", @Degviela, " & xmlCiparuParbaude(SDegviela) & ", " & xmlCiparuParbaude(BDegviela) & ", " & xmlCiparuParbaude(SanDegviela) & ", " & xmlCiparuParbaude(IzlDegviela) & ", @Piezimes)"
        ' On insert, every text field is cut to 255 characters, Piezimes included.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Numurs", Left(Numurs, 255))
        cmd.Parameters.AddWithValue("@Auto", Left(Auto, 255))
        cmd.Parameters.AddWithValue("@AutoNr", Left(AutoNr, 255))
        cmd.Parameters.AddWithValue("@Degviela", Left(Degviela, 255))
        cmd.Parameters.AddWithValue("@Piezimes", Left(Piezimes, 255))
1060:     cmd.ExecuteNonQuery()
1070:     cmd.CommandText = "SELECT @@IDENTITY"
        ' Clears the insert parameters before reading the identity of the row just added.
        cmd.Parameters.Clear()
1080:     AddAC = cmd.ExecuteScalar
1090:   Else
1100:     cmd.CommandText = " UPDATE AC  SET " _
              & "SDatums ='" & SDatums.ToString("yyyy\-MM\-dd") & "T15:00:00" & "', " _
              & " BDatums ='" & BDatums.ToString("yyyy\-MM\-dd") & "T15:00:00" & "', " _
              & " Numurs = @Numurs, " _
              & " PersonalID =" & PersonalID & ", " _
              & " Auto = @Auto, " _
              & " AutoNr = @AutoNr, " _
              & " Sakumskm =" & xmlCiparuParbaude(Sakumskm) & ", " _
              & " Degviela = @Degviela, " _
              & " SDegviela =" & xmlCiparuParbaude(SDegviela) & ", " _
              & " BDegviela =" & xmlCiparuParbaude(BDegviela) & ", " _
              & " SanDegviela =" & xmlCiparuParbaude(SanDegviela) & ", " _
              & " IzlDegviela =" & xmlCiparuParbaude(IzlDegviela) & ", " _
              & " Piezimes = @Piezimes " _
              & " WHERE ACID = " & ACID
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Numurs", Left(Numurs, 255))
        cmd.Parameters.AddWithValue("@Auto", Left(Auto, 255))
        cmd.Parameters.AddWithValue("@AutoNr", Left(AutoNr, 255))
        cmd.Parameters.AddWithValue("@Degviela", Left(Degviela, 255))
        ' Piezimes is cut to 500 characters here, but to 255 in the insert branch.
        cmd.Parameters.AddWithValue("@Piezimes", Left(Piezimes, 500))
1110:     cmd.ExecuteNonQuery()
1130:     AddAC = ACID
1140:   End If


1150:   cmd.Dispose()
1160:   conn.Close()
1170:   conn.Dispose()
9000:   Exit Function


' Errors from any step land here, with AddAC still -1 unless the new identity was already read.
Err_Renamed:

    ' The connection is not held in a Using block, so the handler closes and disposes it as the
    ' normal path would have done at its end.
    If conn IsNot Nothing Then
      conn.Close()
      conn.Dispose()
    End If
9050:   Kluda("Module1", "Function_AddAC - ACID=; " & AddAC, Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()

  End Function

End Module
