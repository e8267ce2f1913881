' Checks a VistaDB database file against the table layout and indexes the program expects, and
' writes audit rows into the system log table. DBkontrole opens its own connection to the given
' file and reuses one command for every probe. Each probe's failure text is appended to one
' message buffer, which is then shown to the user and passed to Kluda. AddSistemZurnals uses a
' separate connection string that takes no file argument and returns the new row's identity, or -1
' on failure. The two functions share no state, and neither needs the other to run first.
Partial Module ModuleDB



    Public Function DBkontrole(ByVal DatubazesFails As String) As Boolean
10:
        ' Under Resume Next a failing statement is skipped and execution goes on, so problems are
        ' found only by reading Err after each probe.
        On Error Resume Next
20:
        ' Collects one line per detected problem; if it stays empty after all checks the database
        ' is accepted.
        Dim kludas As String = ""
30:
        ' The file path is appended to the connection string. Plain declarations, not Using blocks,
        ' because Resume Next can't return into a Using block and would skip every later probe.
        Dim cnnDB As New VistaDB.Provider.VistaDBConnection(cnnStrMultiUserReadWrite & DatubazesFails)
40:
            ' A single command object serves every probe, with only CommandText replaced each
            ' time.
            Dim cmm As New VistaDB.Provider.VistaDBCommand("", cnnDB)
50:
                ' If Open fails, for example on a bad path, execution still continues, so every
                ' later probe also fails and each adds its own line to the report.
                cnnDB.Open()
100:
                ' A missing table or any missing listed column makes the statement fail, and that
                ' failure is what marks a changed structure.
                cmm.CommandText = "SELECT TOP 1 KlientsID, Tips, Tips1, Uzvards, Vards, ValstsID, PastsID, Pilseta, Iela, NMR, PVN, Banka, BankasID, Konts, KorBanka, KorBankasID, Dokuments FROM Klients"
101:
                ' ExecuteNonQuery runs the statement without reading rows, because only success or
                ' failure matters here.
                cmm.ExecuteNonQuery()
102:
                ' Erl gives the label of the failing line, so a Klients failure reports "Rinda:101
                ' Tabula Klients izmainīta uzbūve , " followed by the error text.
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula Klients izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
103:
                ' Clearing here is required; otherwise the next probe's check would see this error
                ' again and blame the wrong table.
                Err.Clear()

110:
                cmm.CommandText = "SELECT TOP 1 KlientaNotikumsID, KlientsID, KlientaNotikumaDatums, KlientaNotikumaTips, KlientaNotikumaTeksts, KlientaNotikumaDatumsBeigas, KlientaNotikumaSumma, KlientaNotikumaDokuments, KlientaNotikumaDokumentsNr FROM KlientaNotikums"
111:
                cmm.ExecuteNonQuery()
112:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula KlientaNotikums izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
113:
                Err.Clear()

120:
                cmm.CommandText = "SELECT TOP 1 AtslegaID, Kods, Vertiba FROM Atslega"
121:
                cmm.ExecuteNonQuery()
122:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula Atslega izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
123:
                Err.Clear()

130:
                cmm.CommandText = "SELECT TOP 1 HronoID, GadaID, Kontets, IerDatums, DokDatums, DokNosaukums, DokSerija, DokNumurs, DokTips, DokKlientsID, AnalitRegNr, Pamatojums, DokTipsSadalijums, Valuta FROM Hrono"
131:
                cmm.ExecuteNonQuery()
132:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula Hrono izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
133:
                Err.Clear()

140:
                cmm.CommandText = "SELECT TOP 1 HronoGramID, HronoID, Summa, IenemIzdevTips, PVNRezims, SummaValutaa FROM HronoGram"
141:
                cmm.ExecuteNonQuery()
142:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula HronoGram izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
143:
                Err.Clear()

150:
                cmm.CommandText = "SELECT TOP 1 SistemZurnalsID, SistemDatums, Lietotajs, Apraksts FROM SistemZurnals"
151:
                cmm.ExecuteNonQuery()
152:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula SistemZurnals izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
153:
                Err.Clear()

155:
                cmm.CommandText = "SELECT TOP 1 LogID, HronoID, Operacija, OpSummaLVL, IerLietotajs, IerDatums FROM Log"
156:
                cmm.ExecuteNonQuery()
157:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula Log izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
158:
                Err.Clear()

160:
                cmm.CommandText = "SELECT TOP 1 AlgassarakstsID, Numurs, DDSkaits, Komentari, AprMenesis, IzmMenesis FROM Algassaraksts"
161:
                cmm.ExecuteNonQuery()
162:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula Algassaraksts izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
163:
                Err.Clear()

165:
                ' The pieces end with a space or comma-space so that names joined across pieces,
                ' such as Planalgasstunda and Faktstunda, stay separate.
                cmm.CommandText = "SELECT TOP 1 AlgaID, AlgasSarakstsID, KlientsID, Faktdiena, Plandiena, Faktalgasdiena, Planalgasdiena, Faktalgasstunda, Planalgasstunda, " &
                        "Faktstunda, Piemaksa, Piemaksanakts, Piemaksavirsst, Atvalin, Slimiba, Neapliekmin, Neapliekinval, Neapliekapg, Socnemlikme, Socdevlikme, Socnem, Socdev, Iin, Atvilkumi, Avanss, " &
                        "Neapliekien, Iinlikme, Neapliekpolrep, Neaplieknacpretkd, Attaisnotieizdev, Iempensijuf, Neapliekiempensijuf, Citiienakumi " &
                        "FROM Alga"
166:
                cmm.ExecuteNonQuery()
167:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula Alga izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
168:
                Err.Clear()
169:
                cmm.CommandText = "SELECT TOP 1 PLgrupaID, PLgrupakods, PLgrupanosaukums FROM PLgrupa"
170:
                cmm.ExecuteNonQuery()
171:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula PLgrupa izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
172:
                Err.Clear()
173:
                cmm.CommandText = "SELECT TOP 1 PLsarakstsID, PLgrupaID, PLstrukturvienibaID, PLklientsID, PLinvnr, PLkartnr, PLnosaukums, PLsakdatums, PLsakdokuments, PLfinnoliet, PLnodnoliet FROM PLsaraksts"
174:
                cmm.ExecuteNonQuery()
175:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula PLsaraksts izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
176:
                Err.Clear()
177:
                cmm.CommandText = "SELECT TOP 1 PLdatiID, PLsarakstsID, PLdatikods, PLdatidatums, PLsumplus, PLsumminus, PLpiezime FROM PLdati"
178:
                cmm.ExecuteNonQuery()
179:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula PLdati izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
180:
                Err.Clear()


181:
                cmm.CommandText = "SELECT TOP 1 HronopaligsID, HronoID, Dokumentaveids, Kasepielikums, Fadr, Kadr, Apmaksasveids, Izdrukasveids, TransportsklientsID, Automarka, Soferis, Darijumaapraksts, DRN, Iepakojums, ProjektsID, AgentsID FROM Hronopaligs"
182:
                cmm.ExecuteNonQuery()
183:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula Hronopaligs izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
184:
                Err.Clear()


185:
                cmm.CommandText = "SELECT TOP 1 DarbatabelessarakstsID, Numurs, Komentari, AprMenesis, Izversts FROM Darbatabelessaraksts"
186:
                cmm.ExecuteNonQuery()
187:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula Darbatabelessaraksts izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
188:
                Err.Clear()

189:
                ' All 31 numbered columns, D1 through D31, must exist, so a table with fewer fails
                ' this probe.
                cmm.CommandText = "SELECT TOP 1 DarbatabeleID, DarbatabelessarakstsID, Numurs, KlientsID, D1, D2, D3, D4, D5, D6, D7, D8, D9, D10, D11, D12, D13, D14, D15, D16, D17, D18, D19, D20, D21, D22, D23, D24, D25, D26, D27, D28, D29, D30, D31, Tips1, Tips2 FROM Darbatabele"
190:
                cmm.ExecuteNonQuery()
191:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula Darbatabele izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
192:
                Err.Clear()


194:
                cmm.CommandText = "SELECT TOP 1 KontiID, DokTips, DokTipsSadalijums, Nosaukums FROM Konti"
195:
                cmm.ExecuteNonQuery()
196:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula Konti izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
197:
                Err.Clear()

280:
                ' The two values under the keys BilancesValuta_1 and BilancesValuta must match,
                ' and both values are quoted in the message when they differ.
                If GetAtslega("BilancesValuta_1") <> GetAtslega("BilancesValuta") Then
                    kludas &= "Rinda:" & Erl() & ". Bilances valūtas nepareizi ierakstītas Atslēga tabulā. Dažādas valūtas: " & GetAtslega("BilancesValuta") & " un " & GetAtslega("BilancesValuta_1") & vbNewLine
                End If
290:
                ' Discards any error raised inside the GetAtslega calls, so it cannot reach the
                ' checks that follow.
                Err.Clear()


291:
                cmm.CommandText = "SELECT TOP 1 ACID, SDatums, BDatums, Numurs, PersonalID, Auto, AutoNr, Sakumskm, Degviela, SDegviela, BDegviela, SanDegviela, IzlDegviela, Piezimes FROM AC"
300:
                cmm.ExecuteNonQuery()
301:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula AC izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
302:
                Err.Clear()
303:
                cmm.CommandText = "SELECT TOP 1 ACdetalaID, ACID, Datums, Marsruts, Pamatojums, Km FROM ACdetala"
304:
                cmm.ExecuteNonQuery()
305:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula ACdetala izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
306:
                Err.Clear()

307:
                cmm.CommandText = "SELECT TOP 1 LietotajsID, Email, Vards, Uzvards, Hash, HashDate, LomaID, Laiks FROM Lietotajs"
308:
                cmm.ExecuteNonQuery()
309:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula Lietotajs izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
310:
                Err.Clear()

311:
                cmm.CommandText = "SELECT TOP 1 LietotajsDarbsID, TimeIN, TimeOUT, MAchine FROM LietotajsDarbs"
312:
                cmm.ExecuteNonQuery()
313:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula LietotajsDarbs izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
314:
                Err.Clear()

315:
                cmm.CommandText = "SELECT TOP 1 LietotajsHistoryID, LietotajsID, Email, Vards, Uzvards, Hash, HashDate, LomaID, Laiks, ChangeByUserID FROM LietotajsHistory"
316:
                cmm.ExecuteNonQuery()
317:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula LietotajsHistory izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
318:
                Err.Clear()

319:
                cmm.CommandText = "SELECT TOP 1 UserEventListID, UserID, Laiks, EventCode, Description, Machine, ChangeByUserID FROM UserEventList"
320:
                cmm.ExecuteNonQuery()
321:
                If Err.Number <> 0 Then
                    kludas &= "Rinda:" & Erl() & " Tabula UserEventList izmainīta uzbūve , " & Err.Description & vbNewLine
                End If
322:
                Err.Clear()


330:
                ' Finds the object id of table Hrono among the typeid=1 rows of the schema. It
                ' then counts the typeid=2 rows with the index name whose foreignReference points
                ' to that table.
                cmm.CommandText = "DECLARE @objectid BigInt = (SELECT objectid FROM [database schema] WHERE typeid=1 AND name ='Hrono');  print @objectid;  SELECT COUNT(*) FROM [database schema]  WHERE typeid=2 AND name='idx_Hrono_DokKlientsID' AND foreignReference = @objectid"
331:
                ' A count of zero means the index is absent; any positive count passes silently.
                If CType(cmm.ExecuteScalar(), Integer) = 0 Then kludas &= "Rinda:320 Nav indeksa idx_Hrono_DokKlientsID! , " & vbNewLine

332:
                ' Same lookup for the HronoGram table and its HronoID index.
                cmm.CommandText = "DECLARE @objectid BigInt = (SELECT objectid FROM [database schema] WHERE typeid=1 AND name ='HronoGram');  print @objectid;  SELECT COUNT(*) FROM [database schema]  WHERE typeid=2 AND name='idx_HronoGram_HronoID' AND foreignReference = @objectid"
340:
                If CType(cmm.ExecuteScalar(), Integer) = 0 Then kludas &= "Rinda:340 Nav indeksa idx_HronoGram_HronoID! , " & vbNewLine

350:
                ' The next three checks all target Hronopaligs, each with a different index name.
                cmm.CommandText = "DECLARE @objectid BigInt = (SELECT objectid FROM [database schema] WHERE typeid=1 AND name ='Hronopaligs');  print @objectid;  SELECT COUNT(*) FROM [database schema]  WHERE typeid=2 AND name='idx_Hronopaligs_HronoID' AND foreignReference = @objectid"
360:
                If CType(cmm.ExecuteScalar(), Integer) = 0 Then kludas &= "Rinda:360 Nav indeksa idx_Hronopaligs_HronoID! , " & vbNewLine

370:
                cmm.CommandText = "DECLARE @objectid BigInt = (SELECT objectid FROM [database schema] WHERE typeid=1 AND name ='Hronopaligs');  print @objectid;  SELECT COUNT(*) FROM [database schema]  WHERE typeid=2 AND name='idx_Hronopaligs_TransportsklientsID' AND foreignReference = @objectid"
380:
                If CType(cmm.ExecuteScalar(), Integer) = 0 Then kludas &= "Rinda:380 Nav indeksa idx_Hronopaligs_TransportsklientsID! , " & vbNewLine

390:
                cmm.CommandText = "DECLARE @objectid BigInt = (SELECT objectid FROM [database schema] WHERE typeid=1 AND name ='Hronopaligs');  print @objectid;  SELECT COUNT(*) FROM [database schema]  WHERE typeid=2 AND name='idx_Hronopaligs_AgentsID' AND foreignReference = @objectid"
400:
                If CType(cmm.ExecuteScalar(), Integer) = 0 Then kludas &= "Rinda:400 Nav indeksa idx_Hronopaligs_AgentsID! , " & vbNewLine

1000:
                ' The connection is closed before the command and then the connection are
                ' disposed.
                cnnDB.Close()
1010:
            cmm.Dispose()
1020:
        cnnDB.Dispose()

9000:
        ' A non-empty buffer has a nonzero length, which converts to True, so any recorded problem
        ' leads to the failure branch.
        If Len(kludas) Then
9020:
            ' All collected problems appear together in one error box rather than one box per
            ' problem.
            MessageBox.Show(kludas, "Welvadex", MessageBoxButtons.OK, MessageBoxIcon.Error)
9050:
            ' Kluda receives whatever Erl and Err hold at this point, with the full problem buffer
            ' appended after the error description.
            Kluda("ModuleDB", "Function DBkontrole", Erl, Err.Number, Err.Source, Err.Description & vbNewLine & kludas)
9070:
            Err.Clear()
9080:
            ' False tells the caller that at least one table, key or index check failed.
            DBkontrole = False
9090:
        Else
9100:
            ' True only when no probe added any text.
            DBkontrole = True
9110:
        End If

    End Function

    ''' <summary>
    ''' Inserts one timestamped row with the user name and text, then returns the new row's
    ''' identity. On any failure it logs through Kluda and returns -1. The ByRef arguments are only
    ''' read.
    ''' </summary>
    Public Function AddSistemZurnals(ByRef Lietotajs As String, ByRef Teksts As String) As Integer

10:
        ' Any failure from here on jumps to Err_, which disposes the objects and reports the
        ' error.
        On Error GoTo Err_

20:
        ' Sets the failure value up front, so any early exit already returns -1.
        AddSistemZurnals = -1

100:
        Dim teikumi As String


110:

150:

160:
        ' Created before Open so that the handler can dispose the connection even when opening
        ' fails.
        Dim cnn As New VistaDB.Provider.VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)

170:
        Dim cmm As New VistaDB.Provider.VistaDBCommand("", cnn)

1000:

1010:
        cnn.Open()

1090:
        ' Values travel as parameters rather than being pasted into the SQL, so quotes in the text
        ' cannot break the statement. SistemZurnalsID is not listed, so the database supplies it.
        teikumi = "INSERT INTO SistemZurnals (SistemDatums, Lietotajs, Apraksts) VALUES (@SistemDatums, @Lietotajs, @Apraksts)"
1120:
        cmm.CommandText = teikumi

1125:
        ' Each parameter is declared with its type here, and its value is set in a later step.
        cmm.Parameters.Add("@SistemDatums", VistaDB.VistaDBType.DateTime)
1130:
        cmm.Parameters.Add("@Lietotajs", VistaDB.VistaDBType.NVarChar)
1140:
        cmm.Parameters.Add("@Apraksts", VistaDB.VistaDBType.NVarChar)

1250:
        ' The entry is stamped with the local clock at insert time.
        cmm.Parameters("@SistemDatums").Value = Now
1251:
        cmm.Parameters("@Lietotajs").Value = Lietotajs
1252:
        cmm.Parameters("@Apraksts").Value = Teksts

2230:
        cmm.ExecuteNonQuery()

2231:
        ' Runs on the same open connection right after the insert, so it returns the identity
        ' produced by that insert.
        cmm.CommandText = "SELECT @@IDENTITY"
2240:
        ' The scalar result is converted implicitly to the Integer return value, for example 57
        ' when the new row got id 57.
        AddSistemZurnals = cmm.ExecuteScalar

2250:
        cnn.Close()

2260:
        cmm.Dispose()
2270:
        cnn.Dispose()

9000:
        ' Leaves before the label so a successful call does not run the error handler.
        Exit Function
Err_:
10000:
        ' Sets -1 again, so a failure that happens after the identity step has assigned a value
        ' still reports failure.
        AddSistemZurnals = -1

9050:
        ' The log text carries "SistemZurnalsID:-1" because the return value has just been reset.
        Kluda("ModuleDB", "Function_AddSistemZurnals;" & " SistemZurnalsID:" & AddSistemZurnals, Erl, Err.Number, Err.Source, Err.Description)
9060:
        Err.Clear()
        ' Guards against Nothing before disposing, in case failure happened before the objects
        ' existed.
        If cmm IsNot Nothing Then cmm.Dispose()
        If cnn IsNot Nothing Then cnn.Dispose()

    End Function

End Module
