' Writes rows to a VistaDB database through the read-write connection string
' cnnArTekosoDB_MultiUserReadWrite and also declares two plain record classes. Each function opens
' its own connection and command, runs its statements, and disposes both before returning, so
' calls share no state beyond that connection string. Values travel as typed parameters wherever
' the statement uses @names. On failure, the On Error handler reports to Kluda with Erl, which is
' taken from the numeric line labels, and the function returns a sentinel such as -1, False or 0
' instead of throwing.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.Compatibility
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Drawing.Text
Imports TenTec.Windows.iGridLib
Imports VistaDB.Provider
Imports System.Math
Imports System.Security.Cryptography
Imports System.IO.Compression
Imports MESCIUS.ActiveReports.Document.Section
Imports Newtonsoft.Json

Partial Module ModuleDB

    Public Function AddPLgrupa(ByRef PLgrupaID As Integer, ByRef PLgrupakods As String, ByRef PLgrupanosaukums As String) As Integer
10:     On Error GoTo Atkl
20:     AddPLgrupa = -1
100:    Dim dati As String
110:    Dim tmp As Decimal
160:    Dim sql As String
170:    Using cnA As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite), cn As New VistaDBCommand("", cnA)
1010:
1020:       cnA.Open()
1030:
1040:       cn.CommandText = "SELECT COUNT(*) FROM PLgrupa WHERE PLgrupaID = " & PLgrupaID
1050:       tmp = cn.ExecuteScalar
1060:       If tmp > 0 Then
1080:           sql = "UPDATE PLgrupa SET " _
                    & " PLgrupakods=@PLgrupakods, " _
                    & "PLgrupanosaukums=@PLgrupanosaukums" _
                    & " WHERE PLgrupaID = @PLgrupaID"
291:        cn.Parameters.Add("@PLgrupaID", VistaDBType.Int)
292:        cn.Parameters("@PLgrupaID").Value = PLgrupaID
293:        AddPLgrupa = PLgrupaID
1090:    Else
1100:           sql = "INSERT INTO PLgrupa (" _
                    & "PLgrupakods, " _
                    & "PLgrupanosaukums" _
                    & ") VALUES(" _
                    & "@PLgrupakods, " _
                    & "@PLgrupanosaukums" _
                    & ")"
1120:       End If
1180:       cn.Parameters.Add("@PLgrupakods", VistaDBType.NVarChar)
1190:       cn.Parameters.Add("@PLgrupanosaukums", VistaDBType.NVarChar)
1250:       cn.Parameters("@PLgrupakods").Value = PLgrupakods
1300:       cn.Parameters("@PLgrupanosaukums").Value = PLgrupanosaukums
2180:       cn.CommandText = sql
2230:       cn.ExecuteNonQuery()
2231:       If tmp = 0 Then
2232:           cn.CommandText = "SELECT @@IDENTITY"
2240:           AddPLgrupa = cn.ExecuteScalar
2241:       End If

2250:   End Using
2260:   Return AddPLgrupa
9000:   Exit Function
Atkl:
10000:  AddPLgrupa = -1
9050:   Kluda("Module1", "Function_AddPLgrupa;PLgrupaID: " & PLgrupaID & " ;tmp: " & tmp, Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()

    End Function
    Public Function AddHronopaligs(ByRef HronoID As Integer, ByRef Dokumentaveids As Integer, ByRef Kasepielikums As String, ByRef Fadr As String, ByRef Kadr As String, ByRef Apmaksasveids As String, ByRef Izdrukasveids As Integer, ByRef TransportsklientsID As Integer, ByRef Automarka As String, ByRef Soferis As String, ByRef Darijumaapraksts As String, ByRef DRN As String, ByRef Iepakojums As String, ByRef ProjektsID As String, ByRef AgentsID As Integer) As Integer
10:     On Error GoTo Atkl
20:     AddHronopaligs = -1
160:    Dim sql As String
170:    Using cnA As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite), cn As New VistaDBCommand("", cnA)
1010:
1020:       cnA.Open()
        ' The delete, the insert and the identity read run inside one transaction, so the old row
        ' is only removed together with the new insert.
        Using tr As VistaDBTransaction = cnA.BeginTransaction()
        ' The command must be bound to the transaction, or its statements would not run as part of
        ' it.
        cn.Transaction = tr
1030:       cn.CommandText = "DELETE FROM Hronopaligs WHERE HronoID = " & HronoID
1040:       cn.ExecuteNonQuery()
1090:       sql = "INSERT INTO Hronopaligs (" _
                & "HronoID, " _
                & "Dokumentaveids, " _
                & "Kasepielikums, " _
                & "Fadr, " _
                & "Kadr, " _
                & "Apmaksasveids, " _
                & "Izdrukasveids, " _
                & "TransportsklientsID, " _
                & "Automarka, " _
                & "Soferis, " _
                & "Darijumaapraksts, " _
                & "DRN, " _
                & "Iepakojums, " _
                & "ProjektsID, " _
                & "AgentsID" _
                & ")  VALUES (" _
                & "@HronoID, " _
                & "@Dokumentaveids, " _
                & "@Kasepielikums, " _
                & "@Fadr, " _
                & "@Kadr, " _
                & "@Apmaksasveids, " _
                & "@Izdrukasveids, " _
                & "@TransportsklientsID, " _
                & "@Automarka, " _
                & "@Soferis, " _
                & "@Darijumaapraksts, " _
                & "@DRN, " _
                & "@Iepakojums, " _
                & "@ProjektsID, " _
                & "@AgentsID" _
                & ")"
1120:       cn.CommandText = sql
1180:       cn.Parameters.Add("@HronoID", VistaDBType.Int)
1181:       cn.Parameters.Add("@Dokumentaveids", VistaDBType.Int)
1190:       cn.Parameters.Add("@Kasepielikums", VistaDBType.NVarChar)
1200:       cn.Parameters.Add("@Fadr", VistaDBType.NVarChar)
1210:       cn.Parameters.Add("@Kadr", VistaDBType.NVarChar)
1220:       cn.Parameters.Add("@Apmaksasveids", VistaDBType.NVarChar)
1230:       cn.Parameters.Add("@Izdrukasveids", VistaDBType.Int)
1240:       cn.Parameters.Add("@TransportsklientsID", VistaDBType.Int)
1241:       cn.Parameters.Add("@Automarka", VistaDBType.NVarChar)
1242:       cn.Parameters.Add("@Soferis", VistaDBType.NVarChar)
1243:       cn.Parameters.Add("@Darijumaapraksts", VistaDBType.NVarChar)
1244:       cn.Parameters.Add("@DRN", VistaDBType.NVarChar)
1245:       cn.Parameters.Add("@Iepakojums", VistaDBType.NVarChar)
1246:       cn.Parameters.Add("@ProjektsID", VistaDBType.NVarChar)
1247:       cn.Parameters.Add("@AgentsID", VistaDBType.Int)

1300:       cn.Parameters("@HronoID").Value = HronoID
1301:       cn.Parameters("@Dokumentaveids").Value = Dokumentaveids
1310:       cn.Parameters("@Kasepielikums").Value = Kasepielikums
1320:       cn.Parameters("@Fadr").Value = Fadr
1330:       cn.Parameters("@Kadr").Value = Kadr
1340:       cn.Parameters("@Apmaksasveids").Value = Apmaksasveids
1350:       cn.Parameters("@Izdrukasveids").Value = Izdrukasveids
1360:       cn.Parameters("@TransportsklientsID").Value = TransportsklientsID
1370:       cn.Parameters("@Automarka").Value = Automarka
1380:       cn.Parameters("@Soferis").Value = Soferis
1390:       cn.Parameters("@Darijumaapraksts").Value = Darijumaapraksts
1400:       cn.Parameters("@DRN").Value = DRN
1410:       cn.Parameters("@Iepakojums").Value = Iepakojums
1420:       cn.Parameters("@ProjektsID").Value = ProjektsID
1430:       cn.Parameters("@AgentsID").Value = AgentsID
2200:       cn.ExecuteNonQuery()
2232:       cn.CommandText = "SELECT @@IDENTITY"
2240:       AddHronopaligs = cn.ExecuteScalar
        ' Commit is the final step, so any failure earlier jumps to Atkl before the transaction is
        ' committed.
        tr.Commit()
        End Using
2250:   End Using

2260:   Return AddHronopaligs
9000:   Exit Function
' This path logs HronoID so the failing record can be identified, and it returns -1.
Atkl:
10000:  AddHronopaligs = -1
9050:   Kluda("ModuleDB", "Function_AddHronopaligs;HronoID: " & HronoID, Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()
    End Function
    ''' <summary>
    ''' Deletes by a key column whose name is built from the table name plus "ID". For example,
    ''' table "PLgrupa" with RindaID 5 gives "DELETE FROM PLgrupa WHERE PLgrupaID = 5". Only the
    ''' table name is cut to 50 characters; the column name is not. The function returns True even
    ''' when no row matched, because the affected count is ignored.
    ''' </summary>
    Public Function DELrindaIDtabulaa(ByVal RindaID As Integer, ByVal TabulasVards As String) As Boolean
10:     On Error GoTo Atkl
20:     DELrindaIDtabulaa = False
21:     Dim RindasID As String = TabulasVards & "ID"
30:     Using cnA As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite), cn As New VistaDBCommand("", cnA)
31:         cnA.Open()
40:         cn.CommandText = "DELETE FROM " & Left(TabulasVards, 50) & " WHERE " & RindasID & " = " & RindaID
41:         cn.ExecuteNonQuery()
42:     End Using
43: 
50:     DELrindaIDtabulaa = True
100:    Exit Function
' On failure the result stays at the False set earlier, and the error is logged and cleared.
Atkl:
10000:  Kluda("Module1", "Function_zBanka", Erl, Err.Number, Err.Source, Err.Description)
10060:  Err.Clear()
    End Function
    
    ''' <summary>
    ''' Executes the caller's statement text unchanged and returns the affected-row count from
    ''' ExecuteNonQuery. Avots is used only in the error log to name the caller. On error the return
    ''' value is never assigned, so the function returns 0.
    ''' </summary>
    Public Function SQLizpilde(ByRef sql As String, ByVal Avots As String) As Integer
10:     On Error GoTo Klda
11:
20:         Using cnA As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite), cn As New VistaDBCommand(sql, cnA)
23:             cnA.Open()
100:            Dim skaits As Integer = cn.ExecuteNonQuery
120:            SQLizpilde = skaits
130:        End Using

1400:   Exit Function
' The full SQL text goes into the log together with Avots, so the failing statement can be seen as
' it was sent.
Klda:
460:    Kluda("ModuleDB", "SQLizpilde: " & sql & " Avots: " & Avots, Erl, Err.Number, Err.Source, Err.Description)
    End Function
    
    
    
    #Region "Sub Class modulī    "
    ''' <summary>
    ''' A data holder with no behaviour. Until a field is set, the Date fields hold Date.MinValue,
    ''' the Decimal field holds 0, and the String fields hold Nothing.
    ''' </summary>
    Friend Class TabulaKlientaNotikums
        Friend AvotsName As String
        Friend KlientaNotikumsID As Integer
        Friend KlientsID As Integer
        Friend KlientaNotikumaDatums As Date
        Friend KlientaNotikumaKods As String
        Friend KlientaNotikumaTeksts As String
        Friend KlientaNotikumaDatumsBeigas As Date
        Friend KlientaNotikumaSumma As Decimal
        Friend KlientaNotikumaDokuments As String
        Friend KlientaNotikumaDokumentsNr As String
        Friend KlientaNotikumaValstsKods As String
        Friend KlientaNotikumaProfKods As String
    End Class
    ''' <summary>
    ''' Field container for a single TabulaAlga record. All Decimal fields start at 0 and nothing
    ''' here computes or validates them, so any relation between them is the caller's
    ''' responsibility.
    ''' </summary>
    Friend Class TabulaAlga
        Public AvotsName As String
        Public AlgaID As Integer
        Public AlgassarakstsID As Integer

        Public KlientsID As Integer
        Public Faktdiena As Decimal
        Public Plandiena As Decimal
        Public Faktalgasdiena As Decimal
        Public Planalgasdiena As Decimal
        Public Faktstunda As Decimal
        Public Faktalgasstunda As Decimal
        Public Planalgasstunda As Decimal

        Public Piemaksa As Decimal
        Public Piemaksanakts As Decimal
        Public Piemaksavirsst As Decimal

        Public Atvalin As Decimal
        Public Slimiba As Decimal

        Public Neapliekmin As Decimal
        Public Neapliekinval As Decimal
        Public neapliekapg As Decimal
        Public Socnemlikme As Decimal
        Public Socdevlikme As Decimal
        Public Socnem As Decimal
        Public Socdev As Decimal
        Public Iin As Decimal
        Public Atvilkumi As Decimal
        Public Avanss As Decimal
        Public Neapliekien As Decimal
        Public Iinlikme As Decimal
        Public Neapliekpolrep As Decimal
        Public Neaplieknacpretkd As Decimal
        Public Attaisnotieizdev As Decimal
        Public Iempensijuf As Decimal
        Public Neapliekiempensijuf As Decimal
        Public Citiienakumi As Decimal

        ''' <summary>
        ''' These three flags are Friend while the other fields are Public, so they cannot be
        ''' reached from outside the assembly. All three start as False.
        ''' </summary>
        Friend IriesniegatAlgasGramatina As Boolean
        Friend IriesniegtsIesniegumsAtbrNo20 As Boolean
        Friend AutomātisksAlguNodAprēķins As Boolean
    End Class

    #End Region

End Module
