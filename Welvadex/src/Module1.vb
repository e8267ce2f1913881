Imports System.IO
Imports System.Net
Imports System.Security.AccessControl
Imports VistaDB
Imports VistaDB.Provider
Imports GrapeCity.SpreadBuilder
Imports Microsoft.VisualBasic.Compatibility

Module Module1
    Friend PendingText As String
    Friend cnnStrMultiUserReadWrite As String
    Friend cnnStrMultiUserReadOnly As String
    ''' <summary>
    ''' Connection string for every VistaDBConnection this module builds itself, from the error
    ''' report to the payroll and login queries. Each of those methods opens a fresh connection from
    ''' it and disposes it when done, so it must be assigned before any of them runs.
    ''' </summary>
    Friend cnnArTekosoDB_MultiUserReadWrite As String
    Friend cnnArTekosoDB_MultiUserReadOnly As String
    Friend cnnArKoduDB As String  '07.2012
    ''' <summary>
    ''' ValKurss reads this as the balance currency and compares it with the exact texts "EUR" and
    ''' "LVL". It is stored separately from Datins.BilancesValuta, and ValKurss never looks at the
    ''' structure's copy.
    ''' </summary>
    Friend BilancesValuta As String
    Friend logaPlatums As Integer = 930, LogaAugstums As Integer = 600

    ''' <summary>
    ''' Process-wide session state. AddUserLogIN fills LietID and UserSessionID and AddUserLogOUT
    ''' clears them. The Login methods write LietID into history and event rows as ChangeByUserID.
    ''' Datins is a structure, so its fields must be changed through this field directly, as the
    ''' Login code does; editing a local copy leaves the shared values unchanged.
    ''' </summary>
    Friend Sistēmdati As Datins = New Datins

    ''' <summary>
    ''' The numbers match the LomaID column of Lietotajs. CheckLoma converts that column straight
    ''' into this enum, AddFirstAdminLietotajs inserts 1, UpdateUser accepts only 0 to 2, and
    ''' CheckPSW skips LomaID 0 rows, so a Slēgts account never passes a password check.
    ''' Nenoskaidrots is not stored; CheckLoma returns it when the user or the lookup is unknown.
    ''' </summary>
    Enum Loma
        Nenoskaidrots = -1
        Slēgts = 0
        Administrators = 1
        Lietotājs = 2
    End Enum

    ''' <summary>
    ''' Members start at 1, so a Datins whose DBrežīms was never assigned holds 0, which matches
    ''' none of them.
    ''' </summary>
    Enum ProgrammDBType
        AccessDB = 1
        VistaDB = 2
        AzureDB = 3
    End Enum

    ''' <summary>
    ''' Value type: assigning a Datins to another variable copies every field, so only code that
    ''' writes through Sistēmdati changes the shared session.
    ''' </summary>
    Friend Structure Datins
        Friend DBrežīms As ProgrammDBType
        Friend DBFails As String
        Friend DBFirma As String
        Friend DBVistaDBcnn As String
        ''' <summary>
        ''' Separate storage from the module-level BilancesValuta; setting one does not update the
        ''' other.
        ''' </summary>
        Friend BilancesValuta As String
        Friend BilancesValutaKods As String

        'Lietotāja vērtības
        Friend LietID As Integer
        ''' <summary>
        ''' AddUserLogOUT clears this to an empty string together with the two IDs.
        ''' </summary>
        Friend LietName As String
        ''' <summary>
        ''' Key of the LietotajsDarbs row for the open session; -1 means no session. Until
        ''' AddUserLogIN first runs it holds 0, the Integer default, and AddUserLogOUT treats only
        ''' -1 as "not logged in".
        ''' </summary>
        Friend UserSessionID As Integer
    End Structure

#Region "Kļūdu apstrāde"

    ''' <summary>
    ''' Builds one diagnostic text in the Text1 box of a frmzinojums form, shows the form modally,
    ''' appends the same text to Welvadex.log in DatubazeMape and passes it to the
    ''' Zalktis_Exception_Extension log on channel FileDbPaz. The module's On Error handlers call it
    ''' as (name, place, Erl, Err.Number, Err.Source, Err.Description). In that case "Kļūdas rinda"
    ''' shows the Erl label and "Kļūdas numurs" shows the error number. The ByRef parameters are
    ''' only read, never written.
    ''' </summary>
    Friend Sub Kluda(ByRef Formname As String, ByRef Komanda As String, ByRef Kludrinda As String, ByRef Kludnr As String, ByRef Kludavots As String, ByRef Kludpaskaidr As String)
10:     On Error GoTo KluduKluda
11:
20:
30:
40:
60:
70:
90:
        Dim licNr1 As Integer, licNr2 As Integer
        ' The connection exists only so the report can read ServerVersion and DataSource. It is
        ' never opened, and it is disposed before the dialog appears.
        Dim cnn As VistaDBConnection
        Dim sw As StreamWriter
        Dim MasinasID As String
100:    Dim frmKluda As New frmzinojums
110:    frmKluda.Text1.Text = "Programmas kļūdu sistēmas paziņojumi:"
120:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & vbCrLf & "Formas vārds:" & Formname
130:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Komandas vārds:" & Komanda & vbCrLf & "Kļūdas rinda:" & Kludrinda & vbCrLf & "Kļūdas avots:" & Kludavots & vbCrLf & "Kļūdas numurs:" & Kludnr & vbCrLf & "Kļūdas paskaidrojums:" & Kludpaskaidr
131:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "==================================================" & Environment.NewLine
132:    With frmKluda.Text1
            ' The separator line above already ends in Environment.NewLine, so this part starts on
            ' a new line without another vbCrLf.
            .Text = .Text & "Dators un lietotājs:" & IegutDatorVardu() & "/" & IegutLietotajVardu()
        End With
133:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Datubāzes dzinējs:"
140:    cnn = New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
150:    frmKluda.Text1.Text = frmKluda.Text1.Text & cnn.ServerVersion & vbCrLf
160:    frmKluda.Text1.Text = frmKluda.Text1.Text & "Net.Framework versija:" & Environment.Version.ToString
174:    If GetSetting("Quarevel", "Welvadex", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "1", "") & "-" & GetSetting("Quarevel", "Zalktis", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "2", "") <> "-" Then
175:        With frmKluda.Text1
                ' The registry key is the version's Major and Minor, each padded to four digits,
                ' followed by "1" or "2"; version 3.7 reads "000300071" and "000300072" under app
                ' "Quarevel". The guarding If joins a "Welvadex" value and a "Zalktis" value
                ' around "-". That joined text equals "-" only when both are empty, so the block
                ' runs as soon as either value exists.
                .Text = .Text & "; " & GetSetting("Quarevel", "Zalktis", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "1", "") & "-" & GetSetting("Quarevel", "Zalktis", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "2", "")
            End With
            licNr1 = CInt(GetSetting("Quarevel", "Welvadex", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "1", ""))
            licNr2 = CInt(GetSetting("Quarevel", "Welvadex", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "2", ""))
176:
        End If
200:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "OS: " & Environment.OSVersion.ToString & "; "
210:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Mon.rez.: " & Screen.PrimaryScreen.Bounds.Size.ToString
220:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Programmas ceļš: " & My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName.ToString & ".exe " & vbCrLf & "Programmas versija: " & My.Application.Info.Title & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision & "." & vbCrLf & "Programmas datums:" & My.Computer.FileSystem.GetFileInfo(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe").LastWriteTime.ToString
230:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Datubāzes faila adrese: " & cnn.DataSource
240:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Ciparu apzīmējums: " & VB6.Format(0, "0.00") & "; " & FormatCurrency(0, 2)
250:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Izdrukas laiks: " & Now
260:    cnn.Dispose()
270:    frmKluda.ShowDialog()
340:    TaisitDatubazeMapi()
350:    sw = New StreamWriter(DatubazeMape() & "\Welvadex.log", True)
360:    sw.Write(vbCrLf & DateTime.Now.ToString("dd.MM.yyyy hh:mm") & ", " & My.Application.Info.Version.Build & ", " & Formname & ", " & Komanda & ", " & Kludrinda & ", " & Kludnr & ", " & Kludavots & ", " & frmKluda.Text1.Text)
365:    sw.Flush()
370:    sw.Close()
380:    sw.Dispose()
390:    MasinasID = GetMachineGuid()
500:
510:
520:
580:    Zalktis_Exception_Extension.Logs.WriterExceptionLogRecord(New Exception(), frmKluda.Text1.Text, Zalktis_Exception_Extension.Logs.Channels.FileDbPaz)
9000:   Exit Sub

' Reached when any step of building or writing the report fails. Erl gives the numeric label of
' the failing statement. Every later step is skipped, including the log file write and the Zalktis
' log.
KluduKluda:
9030:   MsgBox("Kļūda kļūdā: Module1 - Sub Kluda; Erl- " & Erl() & "; Err.number " & Err.Number & "; Err.Source0 " & Err.Source & "; Err.Description " & Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Produces the same text as Kluda but never shows the form, which serves only as a text
    ''' buffer. It adds total physical and virtual memory in whole units of 10^9 bytes
    ''' (8,589,934,592 bytes prints as 8) and the installed UI culture. The result goes to channel
    ''' FileDb instead of FileDbPaz. A failure inside it still raises a MsgBox through KluduKluda.
    ''' </summary>
    Friend Sub Kluda_WithoutDialog(ByRef Formname As String, ByRef Komanda As String, ByRef Kludrinda As String, ByRef Kludnr As String, ByRef Kludavots As String, ByRef Kludpaskaidr As String)
10:     On Error GoTo KluduKluda
11:
20:
30:
40:
60:
70:
90:
        Dim licNr1 As Integer, licNr2 As Integer
        Dim cnn As VistaDBConnection
        Dim sw As StreamWriter
        Dim MasinasID As String
100:    Dim frmKluda As New frmzinojums
110:    frmKluda.Text1.Text = "Programmas kļūdu sistēmas paziņojumi:"
120:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & vbCrLf & "Formas vārds:" & Formname
130:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Komandas vārds:" & Komanda & vbCrLf & "Kļūdas rinda:" & Kludrinda & vbCrLf & "Kļūdas avots:" & Kludavots & vbCrLf & "Kļūdas numurs:" & Kludnr & vbCrLf & "Kļūdas paskaidrojums:" & Kludpaskaidr
131:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "==================================================" & Environment.NewLine
132:    With frmKluda.Text1
            .Text = .Text & "Dators un lietotājs:" & IegutDatorVardu() & "/" & IegutLietotajVardu()
        End With
133:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Datubāzes dzinējs:"
140:    cnn = New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
150:    frmKluda.Text1.Text = frmKluda.Text1.Text & cnn.ServerVersion & vbCrLf
160:    frmKluda.Text1.Text = frmKluda.Text1.Text & "Net.Framework versija:" & Environment.Version.ToString
174:    If GetSetting("Quarevel", "Welvadex", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "1", "") & "-" & GetSetting("Quarevel", "Zalktis", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "2", "") <> "-" Then
175:        With frmKluda.Text1
                .Text = .Text & "; " & GetSetting("Quarevel", "Zalktis", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "1", "") & "-" & GetSetting("Quarevel", "Zalktis", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "2", "")
            End With
            licNr1 = CInt(GetSetting("Quarevel", "Welvadex", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "1", ""))
            licNr2 = CInt(GetSetting("Quarevel", "Welvadex", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "2", ""))
176:
        End If
200:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "OS: " & My.Computer.Info.OSFullName & "; " & My.Computer.Info.OSPlatform & "; " & My.Computer.Info.OSVersion
201:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Tot.PhMem: " & CLng(My.Computer.Info.TotalPhysicalMemory) \ 1000000000 & "; Tot.VirtMem: " & CLng(My.Computer.Info.TotalVirtualMemory) \ 1000000000 & "; CuIU: " & My.Computer.Info.InstalledUICulture.DisplayName & "; LCID: " & My.Computer.Info.InstalledUICulture.LCID.ToString
210:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Mon.rez.: " & Screen.PrimaryScreen.Bounds.Size.ToString
220:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Programmas ceļš: " & My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName.ToString & ".exe " & vbCrLf & "Programmas versija: " & My.Application.Info.Title & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision & "." & vbCrLf & "Programmas datums:" & My.Computer.FileSystem.GetFileInfo(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe").LastWriteTime.ToString
230:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Datubāzes faila adrese: " & cnn.DataSource
240:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Ciparu apzīmējums: " & VB6.Format(0, "0.00") & "; " & FormatCurrency(0, 2)
250:    frmKluda.Text1.Text = frmKluda.Text1.Text & vbCrLf & "Izdrukas laiks: " & Now
260:    cnn.Dispose()
270:
340:    TaisitDatubazeMapi()
350:    sw = New StreamWriter(DatubazeMape() & "\Welvadex.log", True)
360:    sw.Write(vbCrLf & DateTime.Now.ToString("dd.MM.yyyy hh:mm") & ", " & My.Application.Info.Version.Build & ", " & Formname & ", " & Komanda & ", " & Kludrinda & ", " & Kludnr & ", " & Kludavots & ", " & frmKluda.Text1.Text)
365:    sw.Flush()
370:    sw.Close()
380:    sw.Dispose()
390:    MasinasID = GetMachineGuid()
500:
510:
520:
580:    Zalktis_Exception_Extension.Logs.WriterExceptionLogRecord(New Exception(), frmKluda.Text1.Text, Zalktis_Exception_Extension.Logs.Channels.FileDb)
9000:   Exit Sub

KluduKluda:
9030:   MsgBox("Kļūda kļūdā: Module1 - Sub Kluda; Erl- " & Erl() & "; Err.number " & Err.Number & "; Err.Source0 " & Err.Source & "; Err.Description " & Err.Description)
9040:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Bridge from Try/Catch code to Kluda. It takes the caller's file, line and method from the
    ''' stack, and the stack trace, source and message from the exception. Everything runs inside a
    ''' Try with an empty Catch, so a failure while reporting never reaches the caller.
    ''' </summary>
    Friend Sub KludaEx(ByVal Paskaidrojums As String, ByVal Exc As System.Exception)
        Try
            ' Frame 0 would be KludaEx itself; frame 1 is its direct caller. The True asks for
            ' file and line data, which exist only when debug symbols are present. Without them
            ' GetFileName gives Nothing and GetFileLineNumber gives 0, so the location reads ":0".
            Dim frame = New StackFrame(1, True) 'Note 1 as value
            Dim method = frame.GetMethod().ToString()
            Dim FileName As String = frame.GetFileName()
            Dim LineNum As Integer = frame.GetFileLineNumber()

            Dim stack As String = ""
            Dim source As String = ""
            Dim message As String = ""

            ' Exc may be Nothing; the three texts then stay empty and only the explanation and the
            ' caller's location are reported.
            If Not IsNothing(Exc) Then
                stack = Exc.StackTrace
                source = Exc.Source
                message = Exc.Message
            End If

            ' The argument order differs from the On Error callers. The stack trace lands in the
            ' Kludrinda slot and the explanation in the Kludnr slot, so "Kļūdas rinda" shows the
            ' stack trace and "Kļūdas numurs" shows Paskaidrojums.
            Kluda(FileName & ":" & LineNum, method, stack, Paskaidrojums, source, message)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same argument mapping as KludaEx, routed to Kluda_WithoutDialog. Nothing is shown to the
    ''' user unless the reporting itself fails.
    ''' </summary>
    Friend Sub KludaEx_WithOutDialog(ByVal Paskaidrojums As String, ByVal Exc As System.Exception)
        Try
            Dim frame = New StackFrame(1, True) 'Note 1 as value
            Dim method = frame.GetMethod().ToString()
            Dim FileName As String = frame.GetFileName()
            Dim LineNum As Integer = frame.GetFileLineNumber()

            Dim stack As String = ""
            Dim source As String = ""
            Dim message As String = ""

            If Not IsNothing(Exc) Then
                stack = Exc.StackTrace
                source = Exc.Source
                message = Exc.Message
            End If

            Kluda_WithoutDialog(FileName & ":" & LineNum, method, stack, Paskaidrojums, source, message)

        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Tells whether a URL can be opened for reading. WebClient.OpenRead sends the request and
    ''' returns the response stream, which is disposed at once without reading the body. Any
    ''' exception is taken as "does not exist": an HTTP error status, a host name that does not
    ''' resolve or a timeout.
    ''' </summary>
    Friend Function RemoteFileExists(ByVal url As String) As Boolean
        RemoteFileExists = False

        Using client As New WebClient()
            Try
                Using stream As IO.Stream = client.OpenRead(url)
                    ' OpenRead either returns a stream or throws, so False normally comes from the
                    ' Catch below.
                    If (stream IsNot Nothing) Then
                        RemoteFileExists = True
                    Else
                        RemoteFileExists = False
                    End If
                End Using
            Catch
                RemoteFileExists = False
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Nothing and DBNull give 0. Anything IsNumeric accepts, numeric text included, is converted
    ''' and rounded to two places by Apalot: 2.675 gives 2.68 and -2.675 gives -2.68. Any other
    ''' value, such as "abc", gives 0.
    ''' </summary>
    Friend Function ConvertToDecimal(A As Object) As Decimal
        Try
            'ja ir tukšs
            If IsNothing(A) OrElse A.Equals(DBNull.Value) Then Return 0
            ' IsNumeric and Convert.ToDecimal both read numeric text with the current culture's
            ' separators.
            If IsNumeric(A) Then Return Apalot(Convert.ToDecimal(A))

            Return 0
        Catch ex As Exception
            ' Reached when the conversion throws, for example for a Double too large for Decimal.
            ' After the report the function returns 0, the Decimal default, because the Catch
            ' assigns no value.
            KludaEx("Object cannot convert ObjectDecimal; A GetType: " & A.GetType.ToString, ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads the MachineGuid value under HKLM\SOFTWARE\Microsoft\Cryptography. The Login methods
    ''' store this text in the Machine column of UserEventList and LietotajsDarbs. Under On Error
    ''' Resume Next a missing key or value is skipped and the result stays Nothing. Nothing
    ''' concatenates into the SQL text as an empty string.
    ''' </summary>
    Friend Function GetMachineGuid() As String
        On Error Resume Next
502:
        ' On a 64-bit OS the 64-bit registry view is opened explicitly. A 32-bit process then
        ' reads the native key rather than its redirected WOW6432Node copy.
        If Not Environment.Is64BitOperatingSystem Then
503:
505:        GetMachineGuid = Convert.ToString(My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Cryptography").GetValue("MachineGuid"))
506:
        Else
507:
509:        Dim key2 As Microsoft.Win32.RegistryKey = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry64)
510:        key2 = key2.OpenSubKey("SOFTWARE\\Microsoft\\Cryptography")
511:        GetMachineGuid = Convert.ToString(key2.GetValue("MachineGuid"))
513:
        End If
1000:
    End Function

    ''' <summary>
    ''' Stores a key/value pair in table Atslega. The key is lower-cased and trimmed. When no row
    ''' exists, one with an empty Vertiba is inserted, and the row is then updated with the value.
    ''' pirm is ByRef, so the caller's variable also ends up lower-cased and trimmed. Returns True
    ''' after the update; on any failure the failure is reported and the result stays False.
    ''' </summary>
    Friend Function SetAtslega(ByRef pirm As String, ByRef otr As String) As Boolean
10:     On Error GoTo Kluda
20:     Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
30:         Using cmd As New VistaDBCommand("", cnn)
40:             SetAtslega = False
50:
60:             pirm = LCase(pirm)
70:             pirm = Trim(pirm)
100:            cnn.Open()
110:            cmd.CommandText = "SELECT Count(*) FROM Atslega WHERE Kods = @Kods"
                ' The count, the INSERT and the UPDATE share one command and its parameter
                ' collection, so @Kods is added once and serves all three statements.
                cmd.Parameters.AddWithValue("@Kods", pirm)
120:            If CInt(cmd.ExecuteScalar) = 0 Then
130:                cmd.CommandText = "INSERT INTO Atslega (Kods, Vertiba) VALUES (@Kods, '')"
140:                cmd.ExecuteNonQuery()
150:
                End If
160:            cmd.CommandText = "UPDATE Atslega SET Vertiba = @Vertiba WHERE Kods = @Kods"
                ' Left keeps at most 255 characters, so a 300-character value is stored as its
                ' first 255. A Nothing value becomes an empty string.
                cmd.Parameters.AddWithValue("@Vertiba", Left(otr, 255))
170:            cmd.ExecuteNonQuery()
180:            SetAtslega = True
190:
            End Using
200:
        End Using
6000:   Exit Function

' The result remains False here, because SetAtslega is set True only after the UPDATE has run.
Kluda:
6040:   Call Kluda("Module1", "Function SetAtslega", Erl, Err.Number, Err.Source, Err.Description)
6050:   Err.Clear()
    End Function

    ''' <summary>
    ''' Returns KlientaNotikumaTeksts for one client and one event type; both Integer arguments are
    ''' concatenated into the SQL text. With no matching row, ExecuteScalar gives Nothing and so
    ''' does the function. A NULL column cannot be converted to String, so it ends in the error
    ''' handler. IrIesniegtaAlgasNodGrāmatiņa reads the result with Val, where Nothing counts as 0.
    ''' </summary>
    Friend Function GetTekstsnoTabulasKlientaNotikums(ByRef KlientsID As Integer, ByRef Tips As Integer) As String
10:     On Error GoTo Kluda
20:     Dim cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
30:     Dim cmd As New VistaDBCommand("", cnn)
110:    GetTekstsnoTabulasKlientaNotikums = ""
130:    cnn.Open()
140:    cmd.CommandText = "SELECT KlientaNotikumaTeksts FROM KlientaNotikums WHERE KlientsID = " & KlientsID & _
            " AND KlientaNotikumaTips = " & Tips
150:    GetTekstsnoTabulasKlientaNotikums = cmd.ExecuteScalar
160:    cmd.Dispose()
170:    cnn.Close()
180:    cnn.Dispose()
6000:   Exit Function

' cmd or cnn may still be Nothing if the failure happened while they were being created, hence the
' checks before disposal.
Kluda:
6040:   Call Kluda("Module1", "Function GetTekstsnoTabulasKlientaNotikums; Tips - " & Tips, Erl, Err.Number, Err.Source, Err.Description)
6050:   Err.Clear()
        If cmd IsNot Nothing Then cmd.Dispose()
        If cnn IsNot Nothing Then cnn.Dispose()
    End Function

    ''' <summary>
    ''' Reads the Vertiba stored under a key in Atslega. The key is lower-cased, also in the
    ''' caller's variable because pirm is ByRef, and trimmed for the query, the same way SetAtslega
    ''' stores keys. So SetAtslega(" Beigbilance ", ...) and GetAtslega("BEIGBILANCE") meet at the
    ''' stored key "beigbilance". A missing key gives an empty string.
    ''' </summary>
    Friend Function GetAtslega(ByRef pirm As String) As String
10:     On Error GoTo Kluda
20:     Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
30:         Using cmd As New VistaDBCommand("", cnn)
40:             pirm = LCase(pirm)
110:            GetAtslega = ""
130:            cnn.Open()
140:            cmd.CommandText = "SELECT Vertiba FROM Atslega WHERE Kods = @Kods"
                cmd.Parameters.AddWithValue("@Kods", pirm.Trim)
150:            GetAtslega = cmd.ExecuteScalar
160:
            End Using
170:
        End Using
180:    If GetAtslega Is Nothing Then GetAtslega = ""
5000:   Exit Function

' If the failure comes before the result is first set, the function returns Nothing instead of "",
' because the normalisation after the Using blocks is skipped.
Kluda:
6040:   Call Kluda("Module1", "Function GetAtslega", Erl, Err.Number, Err.Source, Err.Description)
6050:   Err.Clear()
    End Function

    ''' <summary>
    ''' Gives the rate between the currency Valutaskods and the balance currency in the module-level
    ''' BilancesValuta; the date is not used. LVL against an EUR balance gives 1 / 0.702804, about
    ''' 1.422872, EUR against an LVL balance gives 0.702804, and a matching pair gives 1.
    ''' </summary>
    Friend Function ValKurss(ByVal Datums As Date, ByVal Valutaskods As String) As Decimal
        If Valutaskods = "LVL" Then
            ' The D suffix makes this a Decimal division. An LVL code with any balance currency
            ' other than EUR gives 1.
            If BilancesValuta = "EUR" Then ValKurss = 1 / 0.702804D Else ValKurss = 1
        ElseIf Valutaskods = "EUR" Then
            If BilancesValuta = "EUR" Then
                ValKurss = 1
            ElseIf BilancesValuta = "LVL" Then
                ValKurss = 0.702804
            Else
                ' Shown when the code is EUR but the balance currency is neither EUR nor LVL; the
                ' function then returns 0, its default.
                MessageBox.Show("Nav kursa!")
            End If
        Else
            ' Any code other than LVL or EUR, an empty string included, returns 0 with no message.
            ValKurss = 0
        End If
    End Function

    ''' <summary>
    ''' Reverses a Hrono entry in three steps. It sets the entry's Kontets to 2, deletes its
    ''' HronoGram rows, and writes a Log row with Operacija 3, amount 0, the Windows user from
    ''' My.User.Name and the current time. The three statements run one after another on one
    ''' connection, without a transaction around them. Numurs -1 returns at once and changes
    ''' nothing. On success the caller's Numurs, passed ByRef, is reset to 0; the function value is
    ''' 0 on every path.
    ''' </summary>
    Friend Function Storno(ByRef Numurs As Integer) As Integer
10:     On Error GoTo Kluda
20:
30:     If Numurs = -1 Then Exit Function
50:     Dim cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)        ' savienojums
60:     Dim cmd As New VistaDBCommand("", cnn)    ' komanda
140:    cnn.Open()
150:    cmd.CommandText = "UPDATE Hrono SET Kontets = 2 WHERE HronoID = " & Numurs
160:    cmd.ExecuteNonQuery()
170:    cmd.CommandText = "DELETE FROM HronoGram WHERE HronoID = " & Numurs
180:    cmd.ExecuteNonQuery()
200:    cmd.CommandText = "INSERT INTO Log (HronoID, Operacija, OpSummaLVL, IerLietotajs, IerDatums) VALUES (@HronoID, @Operacija, @OpSummaLVL, @IerLietotajs, @IerDatums)"
220:    cmd.Parameters.Add("@HronoID", VistaDBType.Int)
230:    cmd.Parameters.Add("@Operacija", VistaDBType.Int)
240:    cmd.Parameters.Add("@OpSummaLVL", VistaDBType.Decimal)
250:    cmd.Parameters.Add("@IerLietotajs", VistaDBType.NVarChar)
260:    cmd.Parameters.Add("@IerDatums", VistaDBType.DateTime)
300:    cmd.Parameters("@HronoID").Value = Numurs
310:    cmd.Parameters("@Operacija").Value = 3
320:    cmd.Parameters("@OpSummaLVL").Value = 0
330:    cmd.Parameters("@IerLietotajs").Value = My.User.Name
340:    cmd.Parameters("@IerDatums").Value = Now
350:    cmd.ExecuteNonQuery()
400:    cmd.Dispose()
410:    cnn.Close()
420:    cnn.Dispose()
450:    Numurs = 0
460:    Storno = 0
470:    MessageBox.Show("Stornēšana ir pabeigta !", "Welvadex", MessageBoxButtons.OK, MessageBoxIcon.Information)
6000:   Exit Function

' On failure Numurs keeps its value, and the user sees both the Kluda report and a failure
' message.
Kluda:
10000:  Call Kluda("Module1", "Function Storno", Erl, Err.Number, Err.Source, Err.Description)
10050:  Err.Clear()
        If cmd IsNot Nothing Then cmd.Dispose()
        If cnn IsNot Nothing Then cnn.Dispose()
10060:  MessageBox.Show("Stornēšana nav izdevies !", "Welvadex", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function

    ''' <summary>
    ''' Spells the whole part of an amount in Latvian words, capitalised. Int drops the fraction, so
    ''' 1211.99 becomes 1211. Negative amounts and amounts of 10^12 or more come back as Str digits,
    ''' and 0 gives "Nulle". Otherwise the number is padded to twelve digits and read in four
    ''' three-digit groups. Each nonzero group adds its hundreds, its tens or teen word, its unit
    ''' word and a scale word.
    ''' </summary>
    Friend Function LsTx(ByRef cik As Decimal) As String
10:     On Error GoTo Kluda
20:
30:     Dim kopaF As String
        ' Rindf(0) holds the twelve-digit text; Rindf(1) to Rindf(4) hold the billions, millions,
        ' thousands and units groups. For 1211 the groups are "000", "000", "001", "211".
        Dim Rindf(4) As String
40:
50:     Dim X2 As Decimal
        ' Only 0 to 20 and the tens 30 to 90 are filled; a tens digit above 1 looks up digit*10
        ' and a unit looks up 1 to 9, so the empty slots are never read. For 1211, group "001"
        ' yields "viens tūkstotis". Group "211" yields "divi simti vienpadsmit" with no scale
        ' word, because Choose(4, ...) has only three choices and returns Nothing. The result is
        ' "Viens tūkstotis divi simti vienpadsmit".
        Dim C(90) As String
        Dim k As Short

100:    X2 = Int(cik)

200:    C(0) = ""
210:    C(1) = "viens"
220:    C(2) = "divi"
230:    C(3) = "trīs"
240:    C(4) = "četri"
250:    C(5) = "pieci"
260:    C(6) = "seši"
270:    C(7) = "septiņi"
280:    C(8) = "astoņi"
290:    C(9) = "deviņi"
300:    C(10) = "desmit"
310:    C(11) = "vienpadsmit"
320:    C(12) = "divpadsmit"
330:    C(13) = "trīspadsmit"
340:    C(14) = "četrpadsmit"
350:    C(15) = "piecpadsmit"
360:    C(16) = "sešpadsmit"
370:    C(17) = "septiņpadsmit"
380:    C(18) = "astoņpadsmit"
390:    C(19) = "deviņpadsmit"
400:    C(20) = "divdesmit"
410:    C(30) = "trīsdesmit"
420:    C(40) = "četrdesmit"
430:    C(50) = "piecdesmit"
440:    C(60) = "sešdesmit"
450:    C(70) = "septiņdesmit"
460:    C(80) = "astoņdesmit"
470:    C(90) = "deviņdesmit"

480:    If X2 < 0 Then Return Str(X2)
490:    If Int(Val(CStr(X2))) >= 1000000000000 Then Return Str(X2)
500:    If Int(Val(CStr(X2))) = 0 Then Return "Nulle"

510:    Rindf(0) = VB6.Format(X2, "000000000000")
520:
530:    For k = 1 To 4
540:        Rindf(k) = Mid(Rindf(0), (k - 1) * 3 + 1, 3)
550:
        Next

560:    kopaF = ""
570:    For k = 1 To 4
580:        If Val(Rindf(k)) = 0 Then
            Else
590:
600:            If Val(Mid(Rindf(k), 1, 1)) = 1 Then kopaF = kopaF & "viens simts "
610:            If Val(Mid(Rindf(k), 1, 1)) > 1 Then kopaF = kopaF & C(Val(Mid(Rindf(k), 1, 1))) & " simti "
620:
630:            If Val(Mid(Rindf(k), 2, 1)) = 1 Then kopaF = kopaF & C(Val(Mid(Rindf(k), 2, 2))) & " "
640:            If Val(Mid(Rindf(k), 2, 1)) > 1 Then kopaF = kopaF & C(CInt(Val(Mid(Rindf(k), 2, 1))) * 10) & " "
650:
660:            If Val(Mid(Rindf(k), 3, 1)) <> 0 And Val(Mid(Rindf(k), 2, 1)) <> 1 Then kopaF = kopaF & C(Val(Right(Rindf(k), 1))) & " "
670:            If Val(Mid(Rindf(k), 3, 1)) = 1 And Val(Mid(Rindf(k), 2, 2)) <> 11 Then kopaF = kopaF & Choose(k, "miljards ", "miljons ", "tūkstotis ")
680:            If Val(Mid(Rindf(k), 3, 1)) <> 1 Or Val(Mid(Rindf(k), 2, 2)) = 11 Then kopaF = kopaF & Choose(k, "miljardi ", "miljoni ", "tūkstoši ")
            End If
        Next

690:    kopaF = Trim(kopaF)
700:    kopaF = UCase(Left(kopaF, 1)) & Mid(kopaF, 2)
710:    LsTx = kopaF
9010:   Exit Function

' On an error the result is Nothing, the String default.
Kluda:
9020:   Call Kluda("Module1", "LsTx", Erl, Err.Number, Err.Source, Err.Description)
9030:   Err.Clear()
    End Function

    ''' <summary>
    ''' Selects the first item whose VB6 ItemData equals Code. The selection is cleared first, so
    ''' when nothing matches the combo ends with no selection.
    ''' </summary>
    Friend Sub AutoSetIDCombo(ByRef Combo1 As System.Windows.Forms.ComboBox, ByRef Code As Integer)
10:     On Error GoTo Kluda
20:
90:     Combo1.SelectedIndex = -1

        Dim i As Integer

100:    For i = 0 To Combo1.Items.Count - 1
110:        If VB6.GetItemData(Combo1, i) = Code Then
120:            Combo1.SelectedIndex = i
130:            Exit For
            End If
150:
        Next i
2960:   Exit Sub

Kluda:
2990:   Call Kluda("Module1", "Sub AutoSetIDCombo", Erl, Err.Number, Err.Source, Err.Description)
3000:   Err.Clear()
    End Sub

    ''' <summary>
    ''' Rounds to two places, with midpoints going away from zero. 2.345 gives 2.35 and -2.345 gives
    ''' -2.35, where Math.Round's default would give 2.34. ConvertToDecimal, dufCiparuParbaude and
    ''' xmlCiparuParbaude all round through this function. varNumber is ByRef but is not changed.
    ''' </summary>
    Friend Function Apalot(ByRef varNumber As Decimal) As Decimal
10:     On Error GoTo Kluda
20:
21:     Apalot = Math.Round(varNumber, 2, MidpointRounding.AwayFromZero)
30:
40:
50:
120:    Exit Function

Kluda:
2990:   Call Kluda("Module1", "Function Apalot " & varNumber, Erl, Err.Number, Err.Source, Err.Description)
3000:   Err.Clear()
    End Function

    ''' <summary>
    ''' The lock boundary is the text stored under key Beigbilance, read through GetAtslega. The
    ''' date is formatted as year/month/day with literal slashes, and the two texts are compared as
    ''' strings. That orders them like dates only while the stored text has the same four-two-two
    ''' layout. Dates before the stored one are locked; the stored day and later days are not. An
    ''' empty key locks nothing, because "" is never greater.
    ''' </summary>
    Friend Function IrBloketsDatums(ByRef Datums As Date) As Boolean
        'noskaidro vai datums ir aizslēgts bilancē
10:     On Error GoTo Kluda
30:
40:     IrBloketsDatums = False
50:     Dim Datutxt As String = GetAtslega("Beigbilance")
60:     If Datutxt > VB6.Format(Datums, "YYYY\/MM\/DD") Then IrBloketsDatums = True
120:    Exit Function

' Any failure returns False, so the date is treated as unlocked.
Kluda:
2990:   Call Kluda("Module1", "Function IrBloketsDatums; Datums:" & Datums, Erl, Err.Number, Err.Source, Err.Description)
3000:   Err.Clear()
    End Function

    ''' <summary>
    ''' Under On Error Resume Next a failure returns Nothing instead of raising.
    ''' </summary>
    Friend Function IegutLietotajVardu() As String
        On Error Resume Next
        Return Environment.UserName
    End Function

    Friend Function IegutDatorVardu() As String
        On Error Resume Next
        Return My.Computer.Name
    End Function

    ''' <summary>
    ''' Month name in the form ending in "ī" (janvārī). Out-of-range numbers are clamped, 13 to 12
    ''' and 0 to 1. Because m is ByRef, the caller's variable is clamped too.
    ''' </summary>
    Friend Function Menesii(ByRef m As Integer) As String
10:     On Error GoTo Kluda
20:     If m > 12 Then m = 12
30:     If m < 1 Then m = 1
40:     Menesii = Choose(m, "janvārī", "februārī", "martā", "aprīlī", "maijā", "jūnijā", "jūlijā", "augustā", "septembrī", "oktobrī", "novembrī", "decembrī")
9010:   Exit Function
Kluda:
9050:   Call Kluda("Module1", "Function_Menesii", Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()
    End Function

    ''' <summary>
    ''' Same clamping as Menesii, returning the basic form of the name (janvāris).
    ''' </summary>
    Friend Function Menesis(ByRef m As Integer) As String
10:     On Error GoTo Kluda
20:     If m > 12 Then m = 12
30:     If m < 1 Then m = 1
40:     Menesis = Choose(m, "janvāris", "februāris", "marts", "aprīlis", "maijs", "jūnijs", "jūlijs", "augusts", "septembris", "oktobris", "novembris", "decembris")
9010:   Exit Function
Kluda:
9050:   Call Kluda("Module1", "Function_Menesis", Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()
    End Function

    ''' <summary>
    ''' Same clamping, returning the form ending in "i" or "u" (janvāri, martu).
    ''' </summary>
    Friend Function Menesi(ByRef m As Integer) As String
10:     On Error GoTo Kluda
20:     If m > 12 Then m = 12
30:     If m < 1 Then m = 1
40:     Menesi = Choose(m, "janvāri", "februāri", "martu", "aprīli", "maiju", "jūniju", "jūliju", "augustu", "septembri", "oktobri", "novembri", "decembri")
9010:   Exit Function
Kluda:
9050:   Call Kluda("Module1", "Function_Menesi", Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()
    End Function

    ''' <summary>
    ''' Builds "Welvadex  " (two spaces) plus Major.Minor.Revision. An odd Revision marks a demo
    ''' build: Int(r / 2) differs from r / 2 only for odd r. So 3.7.15 gives "Izmēģinājuma(demo)
    ''' versija: Welvadex  3.7.15" and 3.7.14 stays plain. arSetPortrets and arSetAinava use the
    ''' same test for the watermark, and the Login methods use this text as a message title.
    ''' </summary>
    Friend Function WelvadexVersija() As String
10:     On Error GoTo Kluda
20:     WelvadexVersija = "Welvadex  " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision
110:    If Int(My.Application.Info.Version.Revision / 2) <> My.Application.Info.Version.Revision / 2 Then
120:        WelvadexVersija = "Izmēģinājuma(demo) versija: " & WelvadexVersija
130:
        End If
9010:   Exit Function

Kluda:
9050:   Call Kluda("Module1", "WelvadexVersija", Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()
    End Function

    ''' <summary>
    ''' Prepares text for a single-quoted SQL literal: trims it and doubles every apostrophe, so "
    ''' O'Neil " becomes "O''Neil". Teksts is ByRef, so the caller's variable is replaced by the
    ''' escaped text as well. Text that passes through twice has its apostrophes doubled again.
    ''' </summary>
    Friend Function sql_txt(ByRef Teksts As String) As String
10:     On Error GoTo Kluda
100:    Teksts = Trim(Teksts)
110:    If Teksts = "" Then
120:        sql_txt = ""
130:        Exit Function
        End If
250:    Teksts = Replace(Teksts, "'", "''", 1)
0:      sql_txt = Teksts
9010:   Exit Function

Kluda:
9050:   Call Kluda("Module1", "Function sql_txt", Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()
    End Function

    ''' <summary>
    ''' Trims the text, replaces "|" with "\" and escapes the five XML special characters. "&amp;"
    ''' goes first, so the "&amp;" inside the entities added later is not escaped again: "A&amp;B
    ''' &lt;x&gt;" becomes "A&amp;amp;B &amp;lt;x&amp;gt;". As with sql_txt, the caller's variable
    ''' is rewritten because Teksts is ByRef.
    ''' </summary>
    Friend Function xmlTekstaParbaude(ByRef Teksts As String) As String
10:     On Error GoTo Kluda
100:    Teksts = Trim(Teksts)
110:    If Teksts = "" Then
120:        xmlTekstaParbaude = ""
130:        Exit Function
        End If

200:    Teksts = Replace(Teksts, "|", "\")
210:    Teksts = Replace(Teksts, "&", "&amp;")
220:    Teksts = Replace(Teksts, "<", "&lt;")
230:    Teksts = Replace(Teksts, ">", "&gt;")
240:    Teksts = Replace(Teksts, "'", "&apos;")
250:    Teksts = Replace(Teksts, """", "&quot;")

300:    xmlTekstaParbaude = Teksts
9010:   Exit Function

Kluda:
9050:   Call Kluda("Module1", "Function xmlTekstaParbaude", Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()
    End Function

    ''' <summary>
    ''' Rounds with Apalot, writing the rounded value back into the caller's ByRef variable. It then
    ''' formats with two decimals and no thousands separator and forces a comma as decimal
    ''' separator, so 1234.5 gives "1234,50" under any culture.
    ''' </summary>
    Friend Function dufCiparuParbaude(ByRef Cipars As Decimal) As String
10:     On Error GoTo Kluda
100:    Cipars = Apalot(Cipars)
110:    dufCiparuParbaude = VB6.Format(Cipars, "0.00")
120:    dufCiparuParbaude = Replace(dufCiparuParbaude, ".", ",")
9010:   Exit Function

Kluda:
9050:   Call Kluda("Module1", "Function dufCiparuParbaude", Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()
    End Function

    ''' <summary>
    ''' Mirror of dufCiparuParbaude with a point as separator: 1234.5 gives "1234.50" whether the
    ''' culture writes a comma or a point. The caller's variable is also rounded in place.
    ''' </summary>
    Friend Function xmlCiparuParbaude(ByRef Cipars As Decimal) As String
10:     On Error GoTo Kluda
100:    Cipars = Apalot(Cipars)
110:    xmlCiparuParbaude = Cipars.ToString("0.00")
120:    xmlCiparuParbaude = Replace(xmlCiparuParbaude, ",", ".")
9010:   Exit Function

Kluda:
9050:   Call Kluda("Module1", "Function xmlCiparuParbaude", Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()
    End Function

    ''' <summary>
    ''' Derives the expected key text from the two licence numbers and the version's Major and Minor
    ''' as two hexadecimal parts. Unless both numbers lie in 1 to 9999, the result is an empty
    ''' string. Errors are skipped under On Error Resume Next.
    ''' </summary>
    Friend Function psw(ByRef Major1 As Integer, ByRef Minor1 As Integer, ByRef LicNr1 As Integer, ByRef LicNr2 As Integer) As String
        On Error Resume Next
20:     psw = ""
100:    If LicNr1 > 0 And LicNr2 > 0 And LicNr1 <= 9999 And LicNr2 <= 9999 Then
110:        psw = Trim(Hex(LicNr2 ^ 2 * 2 + LicNr1)) & Trim(Hex(CInt(Val(LicNr1) ^ 2) - LicNr2 + Major1 + (Major1 * Minor1)))
130:
        End If
    End Function

    ''' <summary>
    ''' Extracts a date embedded in the combined licence text. Day, month and year come from the
    ''' two-digit fields at offsets 1, 3 and 6. The digit at offset 5 must equal the last digit of
    ''' their sum. Text shorter than 8 characters, or a failed check, gives Nothing, that is
    ''' Date.MinValue.
    ''' </summary>
    Friend Function Iegut_Datumu_No_psw_ar_lic_datumu(ByVal Psw_ar_lic_datumu As String) As Date
        On Error Resume Next
50:     Iegut_Datumu_No_psw_ar_lic_datumu = Nothing
60:     Dim asa As Integer
70:     Dim men As Integer
80:     Dim gads As Integer
90:
99:     If Psw_ar_lic_datumu.Length < 8 Then Exit Function
100:    asa = 35 - Convert.ToInt32(Psw_ar_lic_datumu.Substring(1, 2))
110:    men = 12 + asa - Convert.ToInt32(Psw_ar_lic_datumu.Substring(3, 2))
120:    gads = 2100 - asa - Convert.ToInt32(Psw_ar_lic_datumu.Substring(6, 2))
130:    Dim sistemCipars As Integer = Convert.ToInt32(Psw_ar_lic_datumu.Substring(5, 1))
140:    If sistemCipars <> Convert.ToInt32((asa + men + gads).ToString("0000").Substring(3)) Then
150:        Exit Function
160:
        Else
            ' DateSerial carries out-of-range parts over instead of failing, so a month of 13
            ' becomes January of the following year.
            Iegut_Datumu_No_psw_ar_lic_datumu = DateSerial(gads, men, asa)
        End If
    End Function

    ''' <summary>
    ''' Removes the eight-character date block by keeping the first character and everything from
    ''' offset 8, so "ABCDEFGHIJ" gives "AIJ". Shorter text gives an empty string.
    ''' </summary>
    Friend Function Iegut_Psw_No_psw_ar_lic_datumu(ByVal Psw_ar_lic_datumu As String) As String
        On Error Resume Next
        Iegut_Psw_No_psw_ar_lic_datumu = ""
        If Psw_ar_lic_datumu.Length < 8 Then Exit Function
        Iegut_Psw_No_psw_ar_lic_datumu = Psw_ar_lic_datumu.Substring(0, 1) & Psw_ar_lic_datumu.Substring(8)
    End Function

#Region "Licence"

    ''' <summary>
    ''' Reads three registry values under app "Quarevel", section "Welvadex", keyed by the version
    ''' as in Kluda. It compares the stored key text with psw and requires the embedded date to lie
    ''' between 0 and 36 months before now. When the result is False, it shows frmlicencesparbaude
    ''' modally and then ends the whole process with End.
    ''' </summary>
    Friend Function Derigalicence() As Boolean
        'Licences pārbaude
10:     On Error GoTo Kluda
30:
50:     Dim lic1 As String
60:     Dim lic2 As String
70:     Dim lic3 As String
400:    Derigalicence = False
620:    lic1 = GetSetting("Quarevel", "Welvadex", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "1", "")
621:    lic2 = GetSetting("Quarevel", "Welvadex", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "2", "")
622:    lic3 = GetSetting("Quarevel", "Welvadex", My.Application.Info.Version.Major.ToString("0000") & My.Application.Info.Version.Minor.ToString("0000") & "3", "")
625:    Dim pasw As String = Iegut_Psw_No_psw_ar_lic_datumu(lic3)

        If pasw = psw(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, Val(lic1), Val(lic2)) And lic3 <> "" Then
630:        Derigalicence = True
640:
        End If

        ' programmas izpildi pārtrauc, ja to lieto pēc licences termiņa beigām
650:    If DateDiff(DateInterval.Month, Iegut_Datumu_No_psw_ar_lic_datumu(lic3), Now) <= 36 And DateDiff(DateInterval.Month, Iegut_Datumu_No_psw_ar_lic_datumu(lic3), Now) >= 0 Then
660:        Derigalicence = True
        Else
            Derigalicence = False
670:
        End If
700:    If Derigalicence = False Then
710:        Call frmlicencesparbaude.ShowDialog()
720:        End
730:
        End If
9010:   Exit Function

Kluda:
9050:   Call Kluda("Module1", "Function Derigalicence", Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()
    End Function
#End Region

    ''' <summary>
    ''' Shows frm as an MDI child of frmMain. If the active child is maximised, that child is
    ''' restored to Normal and the new form is shown maximised, so the maximised look passes to the
    ''' new form. Otherwise the new form opens in its own state and is brought to the front. frmMain
    ''' must be an MDI container for the MdiParent assignment to succeed.
    ''' </summary>
    Friend Sub ParaditF(ByVal frm As Form)
        If Not IsNothing(frmMain.ActiveMdiChild) Then
            If frmMain.ActiveMdiChild.WindowState = FormWindowState.Maximized Then
                frmMain.ActiveMdiChild.WindowState = FormWindowState.Normal
                frm.MdiParent = frmMain
                frm.Show()
                frm.WindowState = FormWindowState.Maximized
                frm.BringToFront()
            Else
                frm.MdiParent = frmMain
                frm.Show()
                frm.BringToFront()
            End If
        Else
            frm.MdiParent = frmMain
            frm.Show()
        End If
    End Sub

#Region "Datu eksportēšana uz XLS failiem"

    ''' <summary>
    ''' Runs the caller's SQL text as given and saves the result as a new .xls file chosen in a save
    ''' dialog. Row 0 of sheet "Saraksts" gets the column names, and each record follows on its own
    ''' row. Values IsNumeric accepts are written as Double, so text such as "007" is stored as 7;
    ''' everything else, DBNull included, goes in as text. An existing file is deleted with Kill
    ''' only after the user confirms, and ".xls" is appended when the name lacks it.
    ''' </summary>
    Friend Function Eksports_sql_uz_xls(ByVal AprekSQL As String, ByVal Avots As String) As Boolean
10:     On Error GoTo Kluda
20:
21:     Dim Cipars As Integer, Fails As String, i1 As Integer
22:
30:     Dim cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)              ' savienojums
31:     Dim cmd As New VistaDBCommand("", cnn)
32:
33:     cnn.Open()

41:     Dim sourcebook = New Workbook()    ' fails
42:     sourcebook.FileFormat = 0
43:     Dim MySFD As New SaveFileDialog
44:     MySFD.CheckPathExists = True
45:     MySFD.InitialDirectory = "C:"
46:     MySFD.DefaultExt = "xls"
50:     MySFD.FileName = ""
60:     MySFD.Title = "Jauna Excela faila veidošana ar eksportējamiem datiem!"
70:     MessageBox.Show("Jaunam Excel failam rakstīt nosaukumu bez punkta un garumzīmēm!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
80:     MySFD.ShowDialog()
90:     If MySFD.FileName = "" Then
100:        MessageBox.Show("Failu nosaukums nav ievadīts. Mēģiniet vēlreiz eksportēt!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The connection is opened before the dialog, so each early exit has to dispose the
            ' command and the connection itself.
            cmd.Dispose()
            cnn.Dispose()
110:        Exit Function
        End If
200:
210:    If File.Exists(MySFD.FileName) Then
220:        Cipars = MessageBox.Show("Tāds Excel fails " & MySFD.FileName & " jau eksistē." & vbCrLf & _
                "Vai tiešām to (varbūt Jums svarīgo) failu izdzēst, lai vietā ieliktu jaunu Excel failu ar eksportētiem datiem." & vbCrLf & _
                "Iepriekšēja failu nevar atjaunot!" & vbCrLf & "Iesaku atbildēt NĒ, lai vēl mēģināt ievadīt jaunu faila nosaukumu.", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
230:        If Cipars = DialogResult.No Then
                cmd.Dispose()
                cnn.Dispose()
240:            Exit Function
            End If
260:        Kill(MySFD.FileName)
270:
        End If

300:    Fails = MySFD.FileName
310:    If Right(Fails, 4) <> ".xls" Then
320:        Fails = Fails & ".xls"
330:
        End If

400:    cmd.CommandText = AprekSQL
401:    Dim aReader As VistaDBDataReader = cmd.ExecuteReader()

410:    sourcebook.ProtectWorkBookStructure = False
420:    sourcebook.ProtectWorkbookWindows = False

421:    sourcebook.Sheets.AddNew()
430:    sourcebook.Sheets(0).Name = "Saraksts"

441:    For i1 = 0 To aReader.FieldCount - 1
442:        sourcebook.Sheets(0).Cell(0, i1).SetValue(Convert.ToString(aReader.GetName(i1)))
443:
        Next

445:    Dim row As Integer = 1

450:    While (aReader.Read())
451:        For i1 = 0 To aReader.FieldCount - 1
452:            If IsNumeric(aReader(i1)) Then
453:                sourcebook.Sheets(0).Cell(row, i1).SetValue(CDbl(aReader(i1)))
454:
                Else
455:                sourcebook.Sheets(0).Cell(row, i1).SetValue(Convert.ToString(aReader(i1)))
456:
                End If
457:
            Next
458:        row += 1
489:
        End While

490:    aReader.Close()
491:    cmd.Dispose()
492:    cnn.Close()
493:    cnn.Dispose()
500:    sourcebook.Save(Fails)
510:    sourcebook = Nothing
520:    MessageBox.Show("Pabeigta eksportēšana uz XLS !", "Izpildīta darbība", MessageBoxButtons.OK, MessageBoxIcon.Information)
9200:   Exit Function

' Avots names the calling screen, so the report shows where the export started.
Kluda:
9230:   Call Kluda("Module1", "Eksports_sql_uz_xls; Avots: " & Avots, Erl, Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Function

    ''' <summary>
    ''' Same export as Eksports_sql_uz_xls, but from an iGrid into sheet "Eksports". Header cells
    ''' take each column's Text, and grid row r goes to sheet row r + 1. Every column and row in the
    ''' grid's collections is written; visibility is not checked. No database connection is
    ''' involved, so the early exits need no cleanup.
    ''' </summary>
    Friend Function Eksports_iGrid_uz_xls(grid As TenTec.Windows.iGridLib.iGrid, Avots As String) As Boolean
10:     On Error GoTo Kluda
20:
21:
22:
        Dim izvele As Integer
        Dim row As Integer
        Dim col As Integer
41:     Dim sourcebook = New Workbook()    ' fails
42:     sourcebook.FileFormat = 0
43:     Dim MySFD As New SaveFileDialog
44:     MySFD.CheckPathExists = True
45:     MySFD.InitialDirectory = "C:"
46:     MySFD.DefaultExt = "xls"
50:     MySFD.FileName = ""
60:     MySFD.Title = "Jauna Excela faila veidošana ar eksportējamiem datiem!"
70:     MessageBox.Show("Jaunam Excel failam rakstīt nosaukumu bez punkta un garumzīmēm!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
80:     MySFD.ShowDialog()
90:     If MySFD.FileName = "" Then
100:        MessageBox.Show("Failu nosaukums nav ievadīts. Mēģiniet vēlreiz eksportēt!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
110:        Exit Function
        End If
200:
210:    If File.Exists(MySFD.FileName) Then
220:        izvele = MessageBox.Show("Tāds Excel fails " & MySFD.FileName & " jau eksistē." & vbCrLf & _
                "Vai tiešām to (varbūt Jums svarīgo) failu izdzēst, lai vietā ieliktu jaunu Excel failu ar eksportētiem datiem." & vbCrLf & _
                "Iepriekšēja failu nevar atjaunot!" & vbCrLf & "Iesaku atbildēt NĒ, lai vēl mēģināt ievadīt jaunu faila nosaukumu.", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
230:        If izvele = DialogResult.No Then
240:            Exit Function
            End If
260:        Kill(MySFD.FileName)
270:
        End If

300:    Dim FailsDati As String = MySFD.FileName
310:    If Right(FailsDati, 4) <> ".xls" Then
320:        FailsDati = FailsDati & ".xls"
330:
        End If

410:    sourcebook.ProtectWorkBookStructure = False
420:    sourcebook.ProtectWorkbookWindows = False

421:    sourcebook.Sheets.AddNew()
430:    sourcebook.Sheets(0).Name = "Eksports"

435:    For col = 0 To grid.Cols.Count - 1
436:        sourcebook.Sheets(0).Cell(0, col).SetValue(CStr(grid.Cols(col).Text))
437:
        Next

445:    Dim igridrows As Integer = 1

450:    For row = 0 To grid.Rows.Count - 1
451:        For col = 0 To grid.Cols.Count - 1
452:            If IsNumeric(grid.Cells(row, col).Value) Then
453:                sourcebook.Sheets(0).Cell(row + 1, col).SetValue(CDbl(grid.Cells(row, col).Value))
454:
                Else
455:                sourcebook.Sheets(0).Cell(row + 1, col).SetValue(Convert.ToString(grid.Cells(row, col).Value))
456:
                End If
457:
            Next
489:
        Next

500:    sourcebook.Save(FailsDati)
510:    sourcebook = Nothing
520:    MessageBox.Show("Pabeigta eksportēšana uz XLS !", "Izpildīta darbība", MessageBoxButtons.OK, MessageBoxIcon.Information)
9200:   Exit Function

Kluda:
9230:   Call Kluda("Module1", "EksportsiGriduzxls; Avots: " & Avots, Erl, Err.Number, Err.Source, Err.Description)
9240:   Err.Clear()
    End Function
#End Region

    ''' <summary>
    ''' Inline completion for an editable ComboBox, driven by the key in e. Backspace removes the
    ''' last character of the text, and navigation and modifier keys leave everything as it is. On a
    ''' prefix match, the item is selected and the text after what was typed is highlighted. Typing
    ''' "Ri" with an item "Riga" selects "Riga" with the cursor after "Ri" and the rest highlighted.
    ''' </summary>
    Friend Sub AutoComplete(ByVal cbo As ComboBox, ByVal e As KeyEventArgs, ByVal Atļaut_Citu_Tekstu_Ievadi As Boolean)
        Dim strText As String
        Dim strComb As String
        Dim intNdx As Integer
        Dim blnPabeigts As Boolean
        If cbo.Text <> "" Then
            If e.KeyCode = Keys.Back Then cbo.Text = Mid(cbo.Text, 1, Len(cbo.Text) - 1)

            If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down _
            Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End _
            Or e.KeyCode = Keys.ShiftKey Or e.KeyCode = Keys.Menu Or e.KeyCode = Keys.ControlKey Then Exit Sub
            ' The loop always ends: each pass either matches, stops at one character, keeps free
            ' text, or drops the last character. The text can only shrink until one of the other
            ' exits is taken.
            Do
                strText = cbo.Text
                ' FindString is a prefix search that ignores case; it returns -1 when no item
                ' starts with the text.
                intNdx = cbo.FindString(strText)
                If intNdx > -1 Then
                    strComb = cbo.Items.Item(intNdx).ToString
                    cbo.SelectedIndex = intNdx
                    cbo.SelectionStart = strText.Length
                    cbo.SelectionLength = strComb.Length
                    blnPabeigts = True
                Else
                    ' With no match and one or no characters left, the first item is selected and
                    ' its whole text highlighted. The list needs at least one item for index 0 to
                    ' be valid.
                    If strText.Length = 1 Or strText.Length = 0 Then
                        cbo.SelectedIndex = 0
                        cbo.SelectionStart = 0
                        cbo.SelectionLength = Len(cbo.Text)
                        blnPabeigts = True
                    Else
                        ' When free text is not allowed, an unmatched "Rix" loses its last
                        ' character and the loop retries with "Ri".
                        If Atļaut_Citu_Tekstu_Ievadi = False Then
                            cbo.SelectionStart = strText.Length - 1
                            cbo.SelectionLength = strText.Length - 1
                            cbo.Text = Mid(cbo.Text, 1, Len(cbo.Text) - 1)
                        Else
                            ' Free text is allowed, so unmatched text is kept as typed.
                            blnPabeigts = True
                        End If
                    End If
                End If
            Loop Until blnPabeigts = True
        End If
    End Sub

    ''' <summary>
    ''' Folder for the log file: the drive letter of the system directory plus ":\Datubaze". A
    ''' system directory on drive C gives "C:\Datubaze".
    ''' </summary>
    Friend Function DatubazeMape() As String
10:     On Error GoTo Kluda
100:    DatubazeMape = Left(System.Environment.SystemDirectory.ToString, 1) & ":\Datubaze"
110:    If System.Environment.SystemDirectory = "" Then DatubazeMape = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Datubaze" ' no system drive (Mono on Linux): the home folder
900:    Exit Function

Kluda:
9010:   Call Kluda("Module1", "Function DatubazeMape ", Erl, Err.Number, Err.Source, Err.Description)
9020:   Err.Clear()
    End Function

    ''' <summary>
    ''' Creates the DatubazeMape folder when it does not exist and gives BUILTIN\Users full control,
    ''' so any local account can later append to Welvadex.log there. An existing folder is left as
    ''' it is, permissions included. Kluda calls this before opening the log file.
    ''' </summary>
    Friend Function TaisitDatubazeMapi() As Boolean
10:     On Error GoTo Kluda
17:     If Not Directory.Exists(DatubazeMape) Then
100:        Directory.CreateDirectory(DatubazeMape)
110:        Dim Mape As New IO.DirectoryInfo(DatubazeMape)
120:        Dim MapesPiekluves = Mape.GetAccessControl
130:        MapesPiekluves.AddAccessRule(New FileSystemAccessRule("BUILTIN\Users", _
                             FileSystemRights.FullControl, AccessControlType.Allow))
140:        Mape.SetAccessControl(MapesPiekluves)
200:
        End If
900:    Exit Function

Kluda:
9010:   Call Kluda("Module1", "Function Taisitmapi; mape: " & DatubazeMape(), Erl, Err.Number, Err.Source, Err.Description)
9020:   Err.Clear()
    End Function

    ''' <summary>
    ''' Returns the text after the last backslash, so "C:\Dati\fails.xls" gives "fails.xls". A name
    ''' without a backslash comes back whole, because InStrRev gives 0, and an empty string gives
    ''' "". Forward slashes are not treated as separators.
    ''' </summary>
    Friend Function GetFailaNosaukumsbezfailacela(ByRef Failacels_nosaukums As String) As String
10:     On Error GoTo Kluda
20:
30:     If Failacels_nosaukums.Length <= 0 Then
40:         GetFailaNosaukumsbezfailacela = ""
50:         Exit Function
        End If

        '12.4.2012.
100:    Dim Pozicija As Integer = InStrRev(Failacels_nosaukums, "\")
120:    GetFailaNosaukumsbezfailacela = Mid(Failacels_nosaukums, Pozicija + 1)
9010:   Exit Function

Kluda:
9050:   Call Kluda("Module1", "Function GetFailaNosaukumsbezfailacela, Failacels_nosaukums=" & Failacels_nosaukums, Erl, Err.Number, Err.Source, Err.Description)
9060:   Err.Clear()
    End Function

    ''' <summary>
    ''' Sets an ActiveReports section report to A4 portrait, with margins in inches (0.3937 in is 1
    ''' cm). The print width is the paper width minus both side margins minus 0.1 in. For A4 at
    ''' about 8.27 in that is about 8.27 - 0.79 - 0 - 0.1 = 7.38 in. Odd-revision builds also get
    ''' the demo watermark, centred and clipped, by the same test as WelvadexVersija.
    ''' </summary>
    Friend Function arSetPortrets(ByRef frm As GrapeCity.ActiveReports.SectionReport) As Boolean
10:     On Error GoTo Kluda
        arSetPortrets = False
100:
110:    frm.Document.Printer.PrinterName = ""
120:    frm.PageSettings.PaperKind = GrapeCity.ActiveReports.Printing.PaperKind.A4
130:    frm.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait

160:    frm.PageSettings.Margins.Top = 0.39370084F
170:    frm.PageSettings.Margins.Bottom = 0.3937006F
180:    frm.PageSettings.Margins.Left = 0.7874016F
190:    frm.PageSettings.Margins.Right = 0F
200:    frm.PrintWidth = frm.PageSettings.PaperWidth - frm.PageSettings.Margins.Left - frm.PageSettings.Margins.Right - 0.1F

210:    If Int(My.Application.Info.Version.Revision / 2) <> My.Application.Info.Version.Revision / 2 Then
220:        frm.Watermark = My.Resources.demo
230:        frm.WatermarkAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.Center
240:        frm.WatermarkSizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Clip
250:
        End If
260:    arSetPortrets = True
9000:   Exit Function

' frm.Name is read here, so the report says which report failed.
Kluda:
9030:   Call Kluda("Module", "arSetPortrets -> " & frm.Name, Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Function

    ''' <summary>
    ''' Landscape counterpart of arSetPortrets, with a 2 cm top margin and a 1 cm left margin. The
    ''' print width starts from PaperHeight, the long side of A4 at about 11.69 in, giving about
    ''' 11.69 - 0.39 - 0 - 0.1 = 11.20 in.
    ''' </summary>
    Friend Function arSetAinava(ByRef frm As GrapeCity.ActiveReports.SectionReport) As Boolean
10:     On Error GoTo Kluda
        arSetAinava = False
100:
110:    frm.Document.Printer.PrinterName = ""
120:    frm.PageSettings.PaperKind = GrapeCity.ActiveReports.Printing.PaperKind.A4
130:    frm.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape

160:    frm.PageSettings.Margins.Top = 0.7874016F
170:    frm.PageSettings.Margins.Bottom = 0.3937006F
180:    frm.PageSettings.Margins.Left = 0.3937006F
190:    frm.PageSettings.Margins.Right = 0F
200:    frm.PrintWidth = frm.PageSettings.PaperHeight - frm.PageSettings.Margins.Left - frm.PageSettings.Margins.Right - 0.1F
210:    If Int(My.Application.Info.Version.Revision / 2) <> My.Application.Info.Version.Revision / 2 Then
220:        frm.Watermark = My.Resources.demo
230:        frm.WatermarkAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.Center
240:        frm.WatermarkSizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Clip
250:
        End If
260:    arSetAinava = True
9000:   Exit Function

Kluda:
9030:   Call Kluda("Module", "arSetAinava -> " & frm.Name, Erl, Err.Number, Err.Source, Err.Description)
9040:   Err.Clear()
    End Function

#Region "Algu likmes"
    ''' <summary>
    ''' Shared lookups for payroll figures by date: the IIN rate, the Neapliekmin and Neapliekapg
    ''' amounts, holiday and weekend checks, and VSAOI rate pairs. Fixed year tables cover earlier
    ''' periods. From 2018, per-employee values come from the tables AlgaGramatina, AlgaNeapliekMin
    ''' and AlgaVSAOIStatuss.
    ''' </summary>
    Friend Class AlguLikmes

        ''' <summary>
        ''' Employer and employee rates, kept as the figures the code assigns, such as 23.59 and
        ''' 10.5.
        ''' </summary>
        Friend Structure VSAOILikmjuKomplekts
            Friend VSAOIDarbaŅēmējaAktuālāLikme As Decimal
            Friend VSAOIDarbaDevējaAktuālāLikme As Decimal
        End Structure

        ''' <summary>
        ''' VSAOI personas statuss
        ''' </summary>
        ''' <remarks></remarks>
        Public Enum VSAOIpersona
            ''' <summary>
            ''' Implicit values run from 0 for Vispārējais to 6 for Pensionārs_Valdes_loceklis.
            ''' IegūtVSAOIlikmes reads StatussID from the database and matches it against these
            ''' numbers. Reordering or inserting members would change which rates a stored status
            ''' receives.
            ''' </summary>
            Vispārējais
            Pensionārs
            Izdienas_Pensonārs_Un_Invalīds_Spec_Pensionārs
            Vispārējais_Soda_Izciešanas_vieta
            Pensionārs_Soda_Izciešanas_vieta
            Valdes_loceklis
            Pensionārs_Valdes_loceklis
            ''' <summary>
            ''' Fixed at 100, outside the implicit sequence; this status gets zero rates for any
            ''' year.
            ''' </summary>
            NeApdrosināts = 100
        End Enum

        ''' <summary>
        ''' Funkcija atdod tā gada IIN likmi kurā ir norādīts Datums
        ''' </summary>
        ''' <param name="Datums"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function IegūtIINlikmi(ByVal Datums As Date) As Decimal
10:         On Error GoTo Kluda
            ' Returns the IIN rate for the year of Datums from a fixed table: 25 up to 2008, 23 in
            ' 2009, 26 in 2010, and so on. Years 2019 to 2024 match no branch and fall to the
            ' Else, which returns 0. 2025 and later give 25.5.
            IegūtIINlikmi = 0
20:         Dim IINLikme As Decimal = 0
            '10.05.2012  atjaunināta iin likme pirms 2010. gada
1620:       If Datums.Year <= 2008 Then
1621:           IegūtIINlikmi = 25
1622:
            ElseIf Datums.Year = 2009 Then
1623:           IegūtIINlikmi = 23
1624:
            ElseIf Datums.Year = 2010 Then
1625:           IegūtIINlikmi = 26
1626:
            ElseIf Datums.Year >= 2011 And Datums.Year <= 2012 Then
1627:           IegūtIINlikmi = 25
1628:
            ElseIf Datums.Year = 2013 Then
1629:           IegūtIINlikmi = 24
1630:
            ElseIf Datums.Year = 2014 Then
1631:           IegūtIINlikmi = 24
1632:
            ElseIf Datums.Year >= 2015 And Datums.Year <= 2018 Then
1633:           IegūtIINlikmi = 23
1634:
            ElseIf Datums.Year >= 2025 Then
                ' The literal is a Double, but 25.5 converts to Decimal exactly.
                IegūtIINlikmi = 25.5
            Else
                IegūtIINlikmi = 0
5628:
            End If
9200:       Exit Function

' On failure the result is the 0 set at the start.
Kluda:
9230:       Call Kluda("Zalktis_Citi", "IegūtIINlikmi;Datums" & Datums.ToShortDateString, Erl, Err.Number, Err.Source, Err.Description)
9240:       Err.Clear()
        End Function

        ''' <summary>
        ''' Pārbauda, vai darbiniekam Datumā ir iesniegta algas nodokļa grāmatiņa
        ''' </summary>
        ''' <param name="Datums"></param>
        ''' <param name="DarbinieksID"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function IrIesniegtaAlgasNodGrāmatiņa(ByVal Datums As Date, ByVal DarbinieksID As Integer) As Boolean
10:         On Error GoTo Kluda
            ' Event type code passed to GetTekstsnoTabulasKlientaNotikums for years up to 2017.
            Dim Ka As Integer
            Dim Temp As Object
            ' Up to 2017 the answer comes from a stored text read with Val. Any nonzero number
            ' means True. "0", text that does not start with a number, or no row at all means
            ' False.
            If Datums.Year <= 2017 Then
                Ka = 10030
                If CDec(Val(GetTekstsnoTabulasKlientaNotikums(DarbinieksID, Ka))) = 0 Then
                    IrIesniegtaAlgasNodGrāmatiņa = False
                Else
                    IrIesniegtaAlgasNodGrāmatiņa = True
                End If
            ElseIf Datums.Year >= 2018 Then
                ' From 2018 the answer is True when AlgaGramatina has a row for the employee whose
                ' DatumsNo to DatumsLidz range includes Datums, both ends inclusive. Dates go into
                ' the SQL in the sortable "s" pattern, year-month-dayThour:minute:second.
                Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
                    Using cmd As New VistaDBCommand("", cnn)
                        cnn.Open()
                        cmd.CommandText = " SELECT Top 1 AlgaGramatinaID " & _
                            " FROM AlgaGramatina WHERE KlientsID = " & DarbinieksID & _
                            " And DatumsNo <= '" & Datums.ToString("s") & "'" & _
                            "  AND DatumsLidz >= '" & Datums.ToString("s") & "'"
                        Temp = cmd.ExecuteScalar
                    End Using
                End Using
                ' ExecuteScalar gives Nothing when no row matches, which means not submitted.
                If IsNothing(Temp) Then
                    IrIesniegtaAlgasNodGrāmatiņa = False
                Else
                    IrIesniegtaAlgasNodGrāmatiņa = True
                End If
            End If
9200:       Exit Function

' Any failure counts as not submitted.
Kluda:
9220:       IrIesniegtaAlgasNodGrāmatiņa = False
9230:       Call Kluda("Zalktis_Citi", "IegūtNeapliekmin;Datums" & Datums.ToShortDateString & "; DarbinieksID:" & DarbinieksID, Erl, Err.Number, Err.Source, Err.Description)
9240:       Err.Clear()
        End Function

        ''' <summary>
        ''' IegūtNeapliekmin funkcija atgriež darbinieka neapliekamā minimuma summu Datumā
        ''' </summary>
        ''' <param name="Datums"></param>
        ''' <param name="DarbinieksID"></param>
        ''' <returns>Summa</returns>
        ''' <remarks></remarks>
        Friend Shared Function IegūtNeapliekmin(ByVal Datums As Date, ByVal DarbinieksID As Integer) As Decimal
10:         On Error GoTo Kluda
15:         IegūtNeapliekmin = 0
            '09.01.2012
674:        If Datums.Year <= 2006 Then
680:            IegūtNeapliekmin = 32
681:
            ElseIf Datums.Year = 2007 Then
682:            IegūtNeapliekmin = 50
683:
            ElseIf Datums.Year = 2008 Then
684:            IegūtNeapliekmin = 80
685:
            ElseIf Datums >= #1/1/2009# And Datums < #7/1/2009# Then
686:            IegūtNeapliekmin = 90
687:
            ElseIf Datums >= #7/1/2009# And Datums.Year <= 2010 Then
688:            IegūtNeapliekmin = 35
689:
            ElseIf Datums.Year >= 2011 And Datums.Year <= 2013 Then
690:            IegūtNeapliekmin = 45
691:
            ElseIf Datums.Year >= 2014 And Datums.Year <= 2016 Then
692:            IegūtNeapliekmin = 75
693:
            ElseIf Datums.Year = 2017 Then
694:            IegūtNeapliekmin = 60
695:
            ElseIf Datums.Year >= 2018 Then
                ' Up to 2017 the amount comes from the fixed year table above, with 2009 split at
                ' the start of July. From 2018 it is the AlgaNeapliekMinimums value of the
                ' employee's AlgaNeapliekMin row whose date range includes Datums. With no such
                ' row the amount is 0.
                Dim Temp As Object
700:            Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
710:                Using cmd As New VistaDBCommand("", cnn)
                        cnn.Open()
                        cmd.CommandText = " SELECT Top 1 AlgaNeapliekMinimums " & _
                            " FROM AlgaNeapliekMin WHERE KlientsID = " & DarbinieksID & _
                            " AND DatumsNo <= '" & Datums.ToString("s") & "'" & _
                            "  AND DatumsLidz >= '" & Datums.ToString("s") & "'"
                        Temp = cmd.ExecuteScalar
                    End Using
                End Using

                If IsNothing(Temp) Then
                    IegūtNeapliekmin = 0
                Else
                    ' The Object is converted to Decimal here. A NULL column arrives as DBNull,
                    ' fails the conversion, and ends in the handler, which returns 0.
                    IegūtNeapliekmin = Temp
                End If
825:
            Else
1826:           MessageBox.Show("Kļūda Function IegūtNeapliekmin")
1889:
            End If
9200:       Exit Function

Kluda:
9220:       IegūtNeapliekmin = 0
9230:       Call Kluda("Zalktis_Citi", "IegūtNeapliekmin;Datums" & Datums.ToShortDateString & "; DarbinieksID:" & DarbinieksID, Erl, Err.Number, Err.Source, Err.Description)
9240:       Err.Clear()
        End Function

        ''' <summary>
        ''' Fixed year table with 2013 split by month: 70 for months 1 to 6 and 80 from month 7.
        ''' 2016 gives 175, and 2020 and later give 250.
        ''' </summary>
        Friend Shared Function IegūtNeapliekapg(ByVal Datums As Date) As Decimal
10:         On Error GoTo Kluda
20:         IegūtNeapliekapg = 0
811:        If Datums.Year <= 2004 Then
812:            IegūtNeapliekapg = 10.5
813:
            ElseIf Datums.Year = 2005 Then
814:            IegūtNeapliekapg = 18
815:
            ElseIf Datums.Year = 2006 Then
816:            IegūtNeapliekapg = 22
817:
            ElseIf Datums.Year = 2007 Then
818:            IegūtNeapliekapg = 35
819:
            ElseIf Datums.Year = 2008 Then
820:            IegūtNeapliekapg = 56
821:
            ElseIf Datums.Year >= 2009 And Datums.Year <= 2010 Then
822:            IegūtNeapliekapg = 63
823:
            ElseIf Datums.Year >= 2011 And Datums.Year <= 2012 Then
824:            IegūtNeapliekapg = 70
825:
            ElseIf Datums.Year = 2013 And Datums.Month <= 6 Then
826:            IegūtNeapliekapg = 70
827:
            ElseIf Datums.Year = 2013 And Datums.Month >= 7 Then
828:            IegūtNeapliekapg = 80
829:
            ElseIf Datums.Year >= 2014 And Datums.Year <= 2015 Then
830:            IegūtNeapliekapg = 165
831:
            ElseIf Datums.Year >= 2016 And Datums.Year <= 2017 Then
832:            IegūtNeapliekapg = 175
833:
            ElseIf Datums.Year = 2018 Then
834:            IegūtNeapliekapg = 200
835:
            ElseIf Datums.Year = 2019 Then
836:            IegūtNeapliekapg = 230
837:
            ElseIf Datums.Year >= 2020 Then
838:            IegūtNeapliekapg = 250
840:
            Else
850:            MessageBox.Show("Kļūda Function IegūtNeapliekapg")
860:
            End If
2000:
9200:       Exit Function

' Failure returns 0.
Kluda:
9220:       IegūtNeapliekapg = 0
9230:       Call Kluda("Zalktis_Citi", "IegūtNeapliekapg;Datums" & Datums.ToShortDateString, Erl, Err.Number, Err.Source, Err.Description)
9240:       Err.Clear()
        End Function

        ''' <summary>
        ''' A date counts as a holiday when its day and month match the fixed list below, or when
        ''' the full date matches one of the per-year lines after the Select. The day-month key
        ''' looks like "24.06". The per-year lines end with 2024, so later years match only the
        ''' fixed list. Datums is ByRef but is not changed.
        ''' </summary>
        Friend Shared Function Svetkudienas(ByRef Datums As Date) As Boolean
10:         On Error GoTo Kluda
20:         Svetkudienas = False

100:        Select Case Datums.ToString("dd\.MM")
                Case Is = "01.01"
120:                Svetkudienas = True
130:
                Case Is = "01.05"
140:                Svetkudienas = True
150:
                Case Is = "04.05"
160:                Svetkudienas = True
170:
                Case Is = "23.06"
180:                Svetkudienas = True
190:
                Case Is = "24.06"
200:                Svetkudienas = True
210:
                Case Is = "18.11"
220:                Svetkudienas = True
221:
                ' This day and month count only from 2007; no per-year line below adds it for
                ' earlier years.
                Case Is = "24.12"
222:                If Year(Datums) >= 2007 Then Svetkudienas = True
230:
                Case Is = "25.12"
240:                Svetkudienas = True
250:
                Case Is = "26.12"
260:                Svetkudienas = True
270:
                Case Is = "31.12"
280:                Svetkudienas = True
290:
                ' The per-year checks below still run after Case Else, so a date missing from this
                ' list can still come out True.
                Case Else
300:                Svetkudienas = False
310:
            End Select
1000:
1010:
1020:       '2005:
1030:       If Format$(Datums, "dd\.MM\.yyyy") = "25.03.2005" Then Svetkudienas = True
1040:       If Format$(Datums, "dd\.MM\.yyyy") = "27.03.2005" Then Svetkudienas = True
1050:       If Format$(Datums, "dd\.MM\.yyyy") = "28.03.2005" Then Svetkudienas = True
1060:       '2006:
1070:       If Format$(Datums, "dd\.MM\.yyyy") = "14.04.2006" Then Svetkudienas = True
1080:       If Format$(Datums, "dd\.MM\.yyyy") = "16.04.2006" Then Svetkudienas = True
1090:       If Format$(Datums, "dd\.MM\.yyyy") = "17.04.2006" Then Svetkudienas = True
1100:       '2007:
1110:       If Format$(Datums, "dd\.MM\.yyyy") = "06.04.2007" Then Svetkudienas = True
1120:       If Format$(Datums, "dd\.MM\.yyyy") = "08.04.2007" Then Svetkudienas = True
1130:       If Format$(Datums, "dd\.MM\.yyyy") = "09.04.2007" Then Svetkudienas = True
1140:       '2008:
1150:       If Format$(Datums, "dd\.MM\.yyyy") = "21.03.2008" Then Svetkudienas = True
1160:       If Format$(Datums, "dd\.MM\.yyyy") = "23.03.2008" Then Svetkudienas = True
1170:       If Format$(Datums, "dd\.MM\.yyyy") = "24.03.2008" Then Svetkudienas = True
1180:       '2009:
1190:       If Format$(Datums, "dd\.MM\.yyyy") = "10.04.2009" Then Svetkudienas = True
1200:       If Format$(Datums, "dd\.MM\.yyyy") = "12.04.2009" Then Svetkudienas = True
1210:       If Format$(Datums, "dd\.MM\.yyyy") = "13.04.2009" Then Svetkudienas = True
1220:       '2010:
1230:       If Format$(Datums, "dd\.MM\.yyyy") = "02.04.2010" Then Svetkudienas = True
1240:       If Format$(Datums, "dd\.MM\.yyyy") = "04.04.2010" Then Svetkudienas = True
1250:       If Format$(Datums, "dd\.MM\.yyyy") = "05.04.2010" Then Svetkudienas = True
1260:       '2011:
1270:       If Format$(Datums, "dd\.MM\.yyyy") = "22.04.2011" Then Svetkudienas = True
1280:       If Format$(Datums, "dd\.MM\.yyyy") = "24.04.2011" Then Svetkudienas = True
1290:       If Format$(Datums, "dd\.MM\.yyyy") = "25.04.2011" Then Svetkudienas = True
1300:       '2012:
1310:       If Format$(Datums, "dd\.MM\.yyyy") = "06.04.2012" Then Svetkudienas = True
1320:       If Format$(Datums, "dd\.MM\.yyyy") = "08.04.2012" Then Svetkudienas = True
1330:       If Format$(Datums, "dd\.MM\.yyyy") = "09.04.2012" Then Svetkudienas = True
1340:       '2013:
1350:       If Format$(Datums, "dd\.MM\.yyyy") = "29.03.2013" Then Svetkudienas = True
1360:       If Format$(Datums, "dd\.MM\.yyyy") = "31.03.2013" Then Svetkudienas = True
1370:       If Format$(Datums, "dd\.MM\.yyyy") = "01.04.2013" Then Svetkudienas = True
1380:       '2014:
1390:       If Format$(Datums, "dd\.MM\.yyyy") = "18.04.2014" Then Svetkudienas = True
1400:       If Format$(Datums, "dd\.MM\.yyyy") = "20.04.2014" Then Svetkudienas = True
1410:       If Format$(Datums, "dd\.MM\.yyyy") = "21.04.2014" Then Svetkudienas = True
1420:       '2015:
1430:       If Format$(Datums, "dd\.MM\.yyyy") = "03.04.2015" Then Svetkudienas = True
1440:       If Format$(Datums, "dd\.MM\.yyyy") = "05.04.2015" Then Svetkudienas = True
1450:       If Format$(Datums, "dd\.MM\.yyyy") = "06.04.2015" Then Svetkudienas = True
1460:       '2016:
1470:       If Format$(Datums, "dd\.MM\.yyyy") = "25.03.2016" Then Svetkudienas = True
1480:       If Format$(Datums, "dd\.MM\.yyyy") = "27.03.2016" Then Svetkudienas = True
1490:       If Format$(Datums, "dd\.MM\.yyyy") = "28.03.2016" Then Svetkudienas = True
1500:       '2017:
1510:       If Format$(Datums, "dd\.MM\.yyyy") = "14.04.2017" Then Svetkudienas = True
1520:       If Format$(Datums, "dd\.MM\.yyyy") = "16.04.2017" Then Svetkudienas = True
1530:       If Format$(Datums, "dd\.MM\.yyyy") = "17.04.2017" Then Svetkudienas = True
1540:       '2018:
1550:       If Format$(Datums, "dd\.MM\.yyyy") = "30.03.2018" Then Svetkudienas = True
1560:       If Format$(Datums, "dd\.MM\.yyyy") = "01.04.2018" Then Svetkudienas = True
1570:       If Format$(Datums, "dd\.MM\.yyyy") = "02.04.2018" Then Svetkudienas = True
1571:       If Datums.ToString("dd\.MM\.yyyy") = "09.07.2018" Then Svetkudienas = True
1572:       If Datums.ToString("dd\.MM\.yyyy") = "24.09.2018" Then Svetkudienas = True
1580:       '2019:
1590:       If Format$(Datums, "dd\.MM\.yyyy") = "19.04.2019" Then Svetkudienas = True
1600:       If Format$(Datums, "dd\.MM\.yyyy") = "21.04.2019" Then Svetkudienas = True
1610:       If Format$(Datums, "dd\.MM\.yyyy") = "22.04.2019" Then Svetkudienas = True
1620:       '2020:
1630:       If Format$(Datums, "dd\.MM\.yyyy") = "10.04.2020" Then Svetkudienas = True
1640:       If Format$(Datums, "dd\.MM\.yyyy") = "12.04.2020" Then Svetkudienas = True
1650:       If Format$(Datums, "dd\.MM\.yyyy") = "13.04.2020" Then Svetkudienas = True
1660:       '2021:
1670:       If Datums.ToString("dd\.MM\.yyyy") = "02.04.2021" Then Svetkudienas = True
1680:       If Datums.ToString("dd\.MM\.yyyy") = "04.04.2021" Then Svetkudienas = True
1690:       If Datums.ToString("dd\.MM\.yyyy") = "05.04.2021" Then Svetkudienas = True
            '2022:
1710:       If Format$(Datums, "dd\.MM\.yyyy") = "15.04.2022" Then Svetkudienas = True
1720:       If Format$(Datums, "dd\.MM\.yyyy") = "17.04.2022" Then Svetkudienas = True
1730:       If Format$(Datums, "dd\.MM\.yyyy") = "18.04.2022" Then Svetkudienas = True
1740:       '2023
1750:       If Format$(Datums, "dd\.MM\.yyyy") = "07.04.2023" Then Svetkudienas = True
1760:       If Format$(Datums, "dd\.MM\.yyyy") = "09.04.2023" Then Svetkudienas = True
1770:       If Format$(Datums, "dd\.MM\.yyyy") = "10.04.2023" Then Svetkudienas = True
            ' Two extra single dates in 2023, besides the usual group; each listed year from 2005
            ' has a Friday, the following Sunday and the following Monday.
            If Format$(Datums, "dd\.MM\.yyyy") = "29.05.2023" Then Svetkudienas = True
            If Format$(Datums, "dd\.MM\.yyyy") = "10.07.2023" Then Svetkudienas = True
1780:       '2024
1790:       If Format$(Datums, "dd\.MM\.yyyy") = "29.03.2024" Then Svetkudienas = True
1800:       If Format$(Datums, "dd\.MM\.yyyy") = "31.03.2024" Then Svetkudienas = True
1810:       If Format$(Datums, "dd\.MM\.yyyy") = "01.04.2024" Then Svetkudienas = True
2700:
2710:
9010:       Exit Function

' Failure returns the False set at the start.
Kluda:
9050:       Call Kluda("Zalktis_Citi", "Svetkudienas; Datums-" & Datums, Erl, Err.Number, Err.Source, Err.Description)
9060:       Err.Clear()
        End Function

        ''' <summary>
        ''' True when day asa of Datums's month is a holiday, a Saturday or a Sunday; only the year
        ''' and month of Datums are used. The day must exist in that month. DateSerial rolls asa =
        ''' 31 in a 30-day month over to day 1 of the next month. The Day check then sees 1 instead
        ''' of 31, and the result stays False.
        ''' </summary>
        Friend Shared Function SarkanaDiena(ByVal Datums As Date, ByVal asa As Integer) As Boolean
10:         On Error GoTo Kluda
15:         SarkanaDiena = False

100:        If asa = DateSerial(Datums.Year, Datums.Month, asa).Day Then
110:            Datums = DateSerial(Datums.Year, Datums.Month, asa)

400:            If Svetkudienas(Datums) = True Or Datums.DayOfWeek = DayOfWeek.Sunday Or Datums.DayOfWeek = DayOfWeek.Saturday Then
410:                SarkanaDiena = True
420:
                Else
430:                SarkanaDiena = False
450:
                End If
460:
            End If
9000:       Exit Function

' No Err.Clear here; the result is the False set at the start.
Kluda:
9030:       Call Kluda("Zalktis_Citi", "SarkanaDiena", Erl, Err.Number, Err.Source, Err.Description)
        End Function

        ''' <summary>
        ''' Funkcija atdod tā gada likmes kurā ir norādīts Datums
        ''' </summary>
        ''' <param name="Datums"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function IegūtVSAOIlikmes(ByVal Datums As Date, ByVal DarbinieksID As Integer) As VSAOILikmjuKomplekts
10:         On Error GoTo Kluda
11:
15:         IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 0
            ' Looks up the employee's AlgaVSAOIStatuss row whose date range includes Datums, then
            ' picks the employer and employee rates for that status and year. A year outside a
            ' status's table raises error 1000000. The handler reports that error and returns 0
            ' and 0.
            IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 0
            ' Stays 0, which is Vispārējais, when the employee has no status row for the date, so
            ' such employees get the general rates.
            Dim StatussID As VSAOIpersona

150:        Dim dataTableStatuss As New DataTable
            Dim DR As VistaDBDataReader
160:        Using cnnVistaDB As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
170:            Using cmdVistaDB As New VistaDBCommand("", cnnVistaDB)
180:                cnnVistaDB.Open()
200:                cmdVistaDB.CommandText = "SELECT TOP 1 * FROM AlgaVSAOIStatuss WHERE KlientsID = " & _
                             DarbinieksID & " AND DatumsNo <= '" & Datums.ToString("s") & _
                             "'  AND DatumsLidz >= '" & Datums.ToString("s") & "'"
                    DR = cmdVistaDB.ExecuteReader()
                    ' Load copies the row into the DataTable, so it can still be read after the
                    ' Using blocks close the connection. The query has TOP 1, so the loop below
                    ' sees at most one row.
                    dataTableStatuss.Load(DR)
220:
                End Using
230:
            End Using

240:        For Each DtR As DataRow In dataTableStatuss.Rows
250:            StatussID = DtR.Item("StatussID")
270:
            Next

280:        dataTableStatuss.Clear()

500:        Select Case StatussID
                ' General rates from 2003 on; any date in 2019, for example, gives 24.09 for the
                ' employer and 11 for the employee. Years before 2003 raise the error.
                Case VSAOIpersona.Vispārējais
510:                If Datums.Year >= 2003 And Datums.Year <= 2010 Then
520:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 24.09
530:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9
540:
                    ElseIf Datums.Year >= 2011 And Datums.Year <= 2013 Then
550:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 24.09
560:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 11
570:
                    ElseIf Datums.Year >= 2014 And Datums.Year <= 2017 Then
580:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 23.59
590:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 10.5
600:
                    ElseIf Datums.Year >= 2018 And Datums.Year <= 2020 Then
610:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 24.09
620:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 11
621:
                    ElseIf Datums.Year >= 2021 Then
622:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 23.59
623:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 10.5
630:
                    Else
640:                    Err.Raise(1000000, "Zalktis.cls_Zalktis_Citi.functionIegūtVSAOIlikmi", "Neesistējošais vērtība")
650:
                    End If
700:
                ' Pensionārs rates start in 2014; any earlier year raises the error and ends with
                ' zero rates.
                Case VSAOIpersona.Pensionārs
710:                If Datums.Year = 2014 Then
720:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 20.16
730:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 8.96
740:
                    ElseIf Datums.Year = 2015 Then
750:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 19.86
760:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 8.84
770:
                    ElseIf Datums.Year = 2016 Then
780:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 19.9
790:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 8.85
800:
                    ElseIf Datums.Year = 2017 Then
810:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 20.57
820:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9.16
830:
                    ElseIf Datums.Year >= 2018 And Datums.Year <= 2020 Then
840:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 21.31
850:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9.56
851:
                    ElseIf Datums.Year >= 2021 Then
852:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 20.77
853:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9.25
860:
                    Else
870:                    Err.Raise(1000000, "Zalktis.cls_Zalktis_Citi.functionIegūtVSAOIlikmi", "Neesistējošais vērtība")
880:
                    End If
900:
                Case VSAOIpersona.Izdienas_Pensonārs_Un_Invalīds_Spec_Pensionārs
910:                If Datums.Year = 2014 Then
920:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 21.79
930:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9.69
940:
                    ElseIf Datums.Year = 2015 Then
950:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 21.5
960:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9.57
970:
                    ElseIf Datums.Year = 2016 Then
980:                    IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 21.51
990:                    IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9.57
1000:
                    ElseIf Datums.Year = 2017 Then
1010:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 21.85
1020:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9.72
1030:
                    ElseIf Datums.Year >= 2018 And Datums.Year <= 2020 Then
1040:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 22.52
1050:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 10.12
1051:
                    ElseIf Datums.Year >= 2021 Then
1052:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 21.94
1053:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9.76
1060:
                    Else
1070:                   Err.Raise(1000000, "Zalktis.cls_Zalktis_Citi.functionIegūtVSAOIlikmi", "Neesistējošais vērtība")
1080:
                    End If
1090:
                ' Same year layout as the Pensionārs table: single years 2014 to 2017, then 2018
                ' to 2020, then 2021 on. Earlier years raise the error.
                Case VSAOIpersona.Vispārējais_Soda_Izciešanas_vieta
1100:               If Datums.Year = 2014 Then
1110:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 20.77
1120:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9.23
1130:
                    ElseIf Datums.Year = 2015 Then
1140:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 20.5
1150:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9.13
1160:
                    ElseIf Datums.Year = 2016 Then
1170:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 20.1
1180:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 8.95
1190:
                    ElseIf Datums.Year = 2017 Then
1200:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 19.89
1210:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 8.85
1220:
                    ElseIf Datums.Year >= 2018 And Datums.Year <= 2020 Then
1230:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 20.4
1240:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 9.17
1241:
                    ElseIf Datums.Year >= 2021 Then
1242:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 19.93
1243:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 8.87
1250:
                    Else
1260:                   Err.Raise(1000000, "Zalktis.cls_Zalktis_Citi.functionIegūtVSAOIlikmi", "Neesistējošais vērtība")
1270:
                    End If
1280:
                Case VSAOIpersona.Pensionārs_Soda_Izciešanas_vieta
1290:               If Datums.Year = 2014 Then
1300:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 17.42
1310:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 7.74
1320:
                    ElseIf Datums.Year = 2015 Then
1330:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 16.88
1340:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 7.51
1350:
                    ElseIf Datums.Year = 2016 Then
1360:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 16.51
1370:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 7.35
1380:
                    ElseIf Datums.Year = 2017 Then
1390:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 16.98
1400:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 7.56
1410:
                    ElseIf Datums.Year >= 2018 And Datums.Year <= 2020 Then
1420:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 17.59
1430:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 7.91
1431:
                    ElseIf Datums.Year >= 2021 Then
1432:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 17.24
1433:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 7.67
1440:
                    Else
1450:                   Err.Raise(1000000, "Zalktis.cls_Zalktis_Citi.functionIegūtVSAOIlikmi", "Neesistējošais vērtība")
1460:
                    End If
1470:
                ' The employee share is 0.00 in every year of this table, which starts in 2017.
                Case VSAOIpersona.Valdes_loceklis '  samazinātas vsaoi likmes valdes locekļiem
1480:               If Datums.Year = 2017 Then
1490:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 26.84
1500:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 0.00D
1510:
                    ElseIf Datums.Year >= 2018 And Datums.Year <= 2020 Then
1520:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 27.73
1530:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 0.00D
1531:
                    ElseIf Datums.Year >= 2021 Then
1532:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 27.2
1533:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 0.00D
1540:
                    Else
1550:                   Err.Raise(1000000, "Zalktis.cls_Zalktis_Citi.functionIegūtVSAOIlikmi", "Neesistējošais vērtība")
1560:
                    End If
1570:
                ' Same layout as Valdes_loceklis, with the employee share 0.00 and the table
                ' starting in 2017.
                Case VSAOIpersona.Pensionārs_Valdes_loceklis '  samazinātas vsaoi likmes valdes locekļiem pensionāriem
1580:               If Datums.Year = 2017 Then
1590:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 24.54
1600:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 0.00D
1610:
                    ElseIf Datums.Year >= 2018 And Datums.Year <= 2020 Then
1620:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 25.5
1630:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 0.00D
1631:
                    ElseIf Datums.Year >= 2021 Then
1633:                   IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 24.91
1634:                   IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 0.00D
1640:
                    Else
1650:                   Err.Raise(1000000, "Zalktis.cls_Zalktis_Citi.functionIegūtVSAOIlikmi", "Neesistējošais vērtība")
1660:
                    End If
1670:
                ' No year check: NeApdrosināts gets 0 and 0 for any date.
                Case VSAOIpersona.NeApdrosināts
1680:               IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 0
1690:               IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 0
1700:
                ' A StatussID that is not a member, such as 7, raises the error.
                Case Else
1710:               Err.Raise(1000000, "Zalktis.cls_Zalktis_Citi.functionIegūtVSAOIlikmi", "Neesistējošais Case likme")
1720:
            End Select
9200:       Exit Function

' The rates are zeroed after the report, so a failed lookup gives the caller 0 and 0 rather than
' partial values.
Kluda:
9230:       Call Kluda("Zalktis_Citi", "Function IegūtVSAOIlikmi;Datums" & Datums.ToShortDateString & ", DarbinieksID:" & DarbinieksID, Erl, Err.Number, Err.Source, Err.Description)
9245:       Err.Clear()
9250:       IegūtVSAOIlikmes.VSAOIDarbaDevējaAktuālāLikme = 0
9260:       IegūtVSAOIlikmes.VSAOIDarbaŅēmējaAktuālāLikme = 0
        End Function

        ''' <summary>
        ''' Instance member, unlike the Shared functions of this class, so it needs an AlguLikmes
        ''' object. It returns the same value as the module-level IegutLietotajVardu.
        ''' </summary>
        Friend Function IegutLietotajVardu() As String
            On Error Resume Next
            Return Environment.UserName
        End Function

        Friend Function IegutDatorVardu() As String
            On Error Resume Next
            Return My.Computer.Name
        End Function
    End Class
#End Region

    ''' <summary>
    ''' List item that pairs a value with display text. List controls show ToString, which returns
    ''' Description, while Value carries the data. Both are fixed at construction.
    ''' </summary>
    Friend Class ValueDescriptionPair
        Private m_Value As Object
        Private m_Description As String

        Public Sub New(ByVal NewValue As Object, ByVal NewDescription As String)
            m_Value = NewValue
            m_Description = NewDescription
        End Sub

        Public ReadOnly Property Value() As Object
            Get
                Return m_Value
            End Get
        End Property

        Public ReadOnly Property Description() As String
            Get
                Return m_Description
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return m_Description
        End Function
    End Class

#Region "ComboIeraksts Klase (Class ComboIeraksts)"
    ''Klase kā nesējs informācijai no DB, lai uzturētu ierakstus ComboBox
    Friend Class ComboIeraksts
        ''' <summary>
        ''' Fields declared with Dim at class level are Private.
        ''' </summary>
        Dim iID As Integer
        Dim sName As String
        Dim sAlternatīvsID As String

        ''' <summary>
        ''' Starts with an empty name, ID 0 and an empty alternative ID.
        ''' </summary>
        Public Sub New()
            sName = ""
            iID = 0
            sAlternatīvsID = ""
        End Sub

        Public Sub New(ByVal ID As Integer, ByVal Name As String)
            iID = ID
            sName = Name
            sAlternatīvsID = ""
        End Sub

        Public Sub New(ByVal ID As Integer, ByVal Name As String, ByVal AlternatīvsID As String)
            Me.iID = ID
            sName = Name
            sAlternatīvsID = AlternatīvsID
        End Sub

        Public Property Name() As String
            Get
                Return sName
            End Get
            Set(ByVal Vērtība As String)
                sName = Vērtība
            End Set
        End Property

        Public Property ItemData() As Integer
            Get
                Return iID
            End Get
            Set(ByVal Vērtība As Integer)
                iID = Vērtība
            End Set
        End Property

        Public Property alternatīvsID() As String
            Get
                Return sAlternatīvsID
            End Get
            Set(value As String)
                sAlternatīvsID = value
            End Set
        End Property

        ''' <summary>
        ''' List controls call ToString for display, so the shown text is Name.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return sName
        End Function

        ''' <summary>
        ''' Selects the first item whose ItemData equals IerakstsID. Every item is cast to
        ''' ComboIeraksts, so a combo holding other item types throws InvalidCastException. With no
        ''' match the current selection is left as it was, unlike AutoSetIDCombo, which clears it.
        ''' </summary>
        Public Shared Function SetComboIerakstsID(ByVal ComboBoks As ComboBox, ByVal IerakstsID As Integer) As Boolean
            Dim i As Integer = 0
            For Each Ir As ComboIeraksts In ComboBoks.Items
                If Ir.ItemData = IerakstsID Then
                    ComboBoks.SelectedIndex = i
                    Exit For
                End If
                i = i + 1
            Next
        End Function

        ''' <summary>
        ''' Same search as SetComboIerakstsID, matching the alternatīvsID text.
        ''' </summary>
        Public Shared Function SetComboAlternatīvsID(ByVal ComboBoks As ComboBox, ByVal AlternatīvsID As String) As Boolean
            Dim i As Integer = 0
            For Each Ir As ComboIeraksts In ComboBoks.Items
                If Ir.alternatīvsID = AlternatīvsID Then
                    ComboBoks.SelectedIndex = i
                    Exit For
                End If
                i = i + 1
            Next
        End Function

        ''' <summary>
        ''' Returns -1 when nothing is selected; otherwise it casts the selected item to
        ''' ComboIeraksts and returns its ItemData.
        ''' </summary>
        Public Shared Function IegūtComboIerakstsID(ByVal ComboBoks As ComboBox) As Integer
            If ComboBoks.SelectedIndex = -1 Then
                Return -1
            Else
                Dim I As ComboIeraksts = ComboBoks.Items(ComboBoks.SelectedIndex)
                Return I.ItemData
            End If
        End Function

        ''' <summary>
        ''' Returns an empty string when nothing is selected.
        ''' </summary>
        Public Shared Function IegūtComboAlternatīvsID(ByVal ComboBoks As ComboBox) As String
            If ComboBoks.SelectedIndex = -1 Then
                Return ""
            Else
                Dim I As ComboIeraksts = ComboBoks.Items(ComboBoks.SelectedIndex)
                Return I.alternatīvsID
            End If
        End Function
    End Class
#End Region

#Region "SHA priekš paroles, bet ne tikai"
    ''' <summary>
    ''' Priekš paroles SHA klase
    ''' </summary>
    ''' <remarks></remarks>
    Friend Class SHA
        ''' <summary>
        ''' Hashes the UTF-8 bytes of the text with SHA-256 and returns 64 uppercase hex characters,
        ''' two per byte. CheckPSW compares stored hashes with this output as text, so a stored hash
        ''' matches only if it was written in this same uppercase form.
        ''' </summary>
        Public Shared Function GenerateSHA256String(inputString As String) As String
            Dim x As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create()
            Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(inputString)
            Dim hash As Byte() = x.ComputeHash(bytes)
            Dim stringBuilder As New System.Text.StringBuilder()
            For i As Integer = 0 To hash.Length - 1
                ' "X2" writes each byte as two uppercase hex digits, so 10 becomes "0A" and keeps
                ' its leading zero.
                stringBuilder.Append(hash(i).ToString("X2"))
            Next
            Return stringBuilder.ToString()
        End Function

        ''' <summary>
        ''' Same as GenerateSHA256String but with SHA-512, giving 128 hex characters.
        ''' </summary>
        Public Shared Function GenerateSHA512String(inputString As String) As String
            Dim x As System.Security.Cryptography.SHA512 = System.Security.Cryptography.SHA512.Create()
            Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(inputString)
            Dim hash As Byte() = x.ComputeHash(bytes)
            Dim stringBuilder As New System.Text.StringBuilder()
            For i As Integer = 0 To hash.Length - 1
                stringBuilder.Append(hash(i).ToString("X2"))
            Next
            Return stringBuilder.ToString()
        End Function
    End Class
#End Region

#Region "Login"
    ''' <summary>
    ''' Klase darbībām saistītām ar lietotājiem
    ''' </summary>
    ''' <remarks></remarks>
    Friend Class Login

        ''' <summary>
        ''' Funkcija pārbauda vai tā ir e-pasta adrese
        ''' </summary>
        ''' <param name="eadrese"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function DerigaEAdrese(eadrese As String) As Boolean
300:
            ' An address counts as valid when MailAddress can parse it. Nothing, an empty string
            ' or malformed text throws, which gives False. MailAddress also accepts the
            ' display-name form "Name <user@host>", so such text passes too.
            Try
310:            Dim m As New System.Net.Mail.MailAddress(eadrese)
320:
            Catch ex As Exception
330:            DerigaEAdrese = False
                Exit Function
            End Try
350:        DerigaEAdrese = True
        End Function

        ''' <summary>
        ''' Funkcija pievieno pirmo datubāzes administratoru
        ''' </summary>
        ''' <returns>LietotajsID, -1 ja kļūda</returns>
        ''' <remarks></remarks>
        Friend Shared Function AddFirstAdminLietotajs(Email As String, Vards As String, Uzvards As String, HashPsw As String) As Integer
            ' Creates a LomaID 1 user only when no such user exists yet; otherwise it returns -1
            ' without writing. The user row, the new ID and the history row are handled on one
            ' open connection. HashPsw is stored as given, so the caller must pass the
            ' GenerateSHA256String form that CheckPSW compares against.
            Dim LID As Integer = -1

            Try
                If CInt(Zalktis_DAL.DAL.SelectScalar("Func AddFirstLietotajs", "SELECT Count(*) from Lietotajs WHERE LomaID = 1")) > 0 Then
                    LID = -1
                    ' Jumps to the single exit with LID still -1.
                    GoTo Retrun
                End If

                Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
                    Using cmd As New VistaDBCommand("", cnn)
                        cnn.Open()

                        ' Dates are written as text in the sortable "s" pattern; the four user
                        ' values go in as parameters.
                        cmd.CommandText = "INSERT INTO Lietotajs (Email, Vards, Uzvards, Hash, HashDate, LomaID, Laiks) " & _
                            " VALUES ( @Email, @Vards, @Uzvards, @Hash, " & _
                            " '" & Now.ToString("s") & "', " & _
                            " 1, " & _
                            " '" & Now.ToString("s") & "' " & _
                            ")"
                        cmd.Parameters.AddWithValue("@Email", Email)
                        cmd.Parameters.AddWithValue("@Vards", Vards)
                        cmd.Parameters.AddWithValue("@Uzvards", Uzvards)
                        cmd.Parameters.AddWithValue("@Hash", HashPsw)
                        cmd.ExecuteNonQuery()

                        ' @@IDENTITY is read on the same open connection right after the INSERT,
                        ' which ties it to the row just added.
                        cmd.CommandText = "SELECT @@IDENTITY"
                        LID = cmd.ExecuteScalar

                        ' The history copy has ChangeByUserID -1, because no user is logged in
                        ' while the first administrator is created.
                        cmd.CommandText = "INSERT INTO LietotajsHistory (LietotajsID, Email, Vards, Uzvards, Hash, HashDate, LomaID, Laiks, ChangeByUserID) " & _
                            " VALUES ( " & LID & ", @Email, @Vards, @Uzvards, @Hash, " & _
                            " '" & Now.ToString("s") & "', " & _
                            " 1, " & _
                            " '" & Now.ToString("s") & "', " & _
                            " -1 " & _
                            ")"
                        cmd.ExecuteNonQuery()

                        cnn.Close()
                        ' The event, code 1, is written through AddUserEventList after the
                        ' connection is closed.
                        AddUserEventList(LID, 1, "Pievienots pirmais administrators")

                    End Using
                End Using

            Catch ex As Exception
                KludaEx("AddFirstAdminLietotajs;ID=; " & LID, ex)
                LID = -1
            End Try
Retrun:
            Return LID
        End Function

        ''' <summary>
        ''' Funkcija pievieno jaunu lietotāju
        ''' </summary>
        ''' <returns>LietotajsID, -1 ja kļūda</returns>
        ''' <remarks></remarks>
        Friend Shared Function AddNewUser(ByVal Email As String, ByVal Vards As String, ByVal Uzvards As String, ByVal Hash As String, ByVal LomaID As Integer) As Integer
            ' Adds a user with the given LomaID after checking that no user already has the same
            ' Email text. It copies the new row into LietotajsHistory, with the logged-in LietID
            ' as ChangeByUserID, and logs event 1. Returns the new ID, or -1 on a duplicate or any
            ' failure. Unlike UpdateUser, this method does not range-check LomaID.
            Dim LID As Integer = -1

            Try
                Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
                    Using cmd As New VistaDBCommand("", cnn)
                        cnn.Open()
                        ' The duplicate check doubles apostrophes so the address fits inside the
                        ' quoted SQL literal. It compares the text exactly as given, without
                        ' trimming.
                        If CInt(Zalktis_DAL.DAL.SelectScalar("AddNewUser;email:" & Email, "SELECT count(*) FROM Lietotajs WHERE Email='" & Replace(Email, "'", "''") & "'")) > 0 Then
                            AddUserEventList(-1, 4, "Pārtraukta e-pasta adreses izlabošana uz " & Email & ", jo tāds jau pastāv sarakstā citam lietotājam")
                            Msg.DMsg.ShowMessage(WelvadexVersija, "Jūsu jaunievadītā e-pasta adrese jau ir lietotāju sarakstā! ievadīšana pārtraukta!", Msg.DMsg.MsgButtons.OK, Msg.DMsg.MsgIcons.Warning, "")
                            ' Returning inside the Using blocks still disposes the command and the
                            ' connection.
                            Return -1
                        End If

                        cmd.CommandText = "INSERT INTO Lietotajs (Email, Vards, Uzvards, Hash, HashDate, LomaID, Laiks) " & _
                             " VALUES ( @Email, @Vards, @Uzvards, @Hash, " & _
                             " '" & Now.ToString("s") & "', " & LomaID & ", " & _
                             " '" & Now.ToString("s") & "' " & _
                             ")"
                        cmd.Parameters.AddWithValue("@Email", Email)
                        cmd.Parameters.AddWithValue("@Vards", Vards)
                        cmd.Parameters.AddWithValue("@Uzvards", Uzvards)
                        cmd.Parameters.AddWithValue("@Hash", Hash)
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "SELECT @@IDENTITY"
                        LID = CInt(cmd.ExecuteScalar)

                        ' INSERT ... SELECT copies the row as stored, so the history receives the
                        ' database's values rather than the parameters.
                        cmd.CommandText = "INSERT INTO LietotajsHistory " & _
                             " SELECT LietotajsID, Email, Vards, Uzvards, Hash, HashDate, LomaID, Laiks, " & Sistēmdati.LietID & " as ChangeByUserID " & _
                             " FROM Lietotajs WHERE LietotajsID = " & LID
                        cmd.ExecuteNonQuery()

                        cnn.Close()

                        AddUserEventList(LID, 1, "Pievienots jauns lietotājs")

                    End Using
                End Using
            Catch ex As Exception
                KludaEx("AddLietotajs;ID=; " & LID, ex)
                LID = -1
            End Try

            Return LID
        End Function

        ''' <summary>
        ''' Pārbauda paroli
        ''' </summary>
        ''' <param name="LietotajsID"></param>
        ''' <param name="PSW"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function CheckPSW(ByVal LietotajsID As Integer, ByVal PSW As String) As Boolean
            ' Hashes the trimmed password and compares it with the stored Hash; -1 returns False
            ' without a query. The query skips LomaID 0 rows, so a Slēgts user has no hash to
            ' match. UpdatePSW trims too, so "abc " and "abc" check alike. Each check logs event 9
            ' with its outcome.
            If LietotajsID = -1 Then Return False

            Dim Atgr As Boolean = False
            PSW = PSW.Trim

            Try
                Dim CurHash As String = Zalktis_DAL.DAL.SelectScalar("CheckPSW; LietotajsID=" & LietotajsID, _
                                                                     "SELECT Hash FROM lietotajs WHERE LomaID<>0 and LietotajsID=" & LietotajsID)

                If CurHash = SHA.GenerateSHA256String(PSW) Then
                    Atgr = True
                End If
                AddUserEventList(LietotajsID, 9, "Pārbaudīta parole: " & If(Atgr = True, "pareiza", "nepareiza"))
            Catch ex As Exception
                Atgr = False
                KludaEx("CheckPSW;LietotajsID=; " & LietotajsID, ex)
            Finally
            End Try
            Return Atgr
        End Function

        ''' <summary>
        ''' Izmaina lietotāja paroli
        ''' </summary>
        ''' <param name="LietotajsID"></param>
        ''' <param name="PSW"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function UpdatePSW(ByVal LietotajsID As Integer, ByVal PSW As String) As Boolean
            ' Trims and hashes the new password, updates Hash and HashDate, copies the row into
            ' LietotajsHistory and logs event 3. The hash is hex text, so it is placed in the SQL
            ' directly. The length and space rules of CheckPassword are not applied here.
            If LietotajsID = -1 Then Return False

            Dim Atgr As Boolean = False

            PSW = PSW.Trim

            Dim Hash As String = SHA.GenerateSHA256String(PSW)

            Try
                Zalktis_DAL.DAL.CRUD("UpdatePSW; LietotajsID=" & LietotajsID, _
                                     "UPDATE Lietotajs SET Hash='" & Hash & "', HashDate = '" & Now.ToString("s") & "' " & _
                                         " WHERE LietotajsID = " & LietotajsID, New String() {}, New Object() {})

                Zalktis_DAL.DAL.CRUD("UpdatePSW, Insert LietotajsHistory; LietotajsID=" & LietotajsID, _
                     "INSERT INTO LietotajsHistory " & _
                         " SELECT LietotajsID, Email, Vards, Uzvards, Hash, HashDate, LomaID, Laiks, " & Sistēmdati.LietID & "  as ChangeByUserID " & _
                         " FROM Lietotajs WHERE LietotajsID = " & LietotajsID, New String() {}, New Object() {})

                Atgr = True
                AddUserEventList(LietotajsID, 3, "Mainīta parole")

            Catch ex As Exception
                Atgr = False
                KludaEx("UpdatePSW;LietotajsID=; " & LietotajsID, ex)
            Finally

            End Try
            Return Atgr
        End Function

        ''' <summary>
        ''' Izmaina lietotāja e-pasta adresi
        ''' </summary>
        ''' <param name="LietotajsID"></param>
        ''' <param name="EMail"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function UpdateEMail(ByVal LietotajsID As Integer, ByVal EMail As String) As Boolean
            ' The address is validated before it is trimmed, then trimmed for the duplicate check
            ' and the update. The check skips this user's own row, so saving an unchanged address
            ' is allowed. A match on another user aborts with a message and event 4. The update
            ' also sets Laiks.
            If LietotajsID = -1 Then Return False
            ' e-pasta adrese nepareiza!
            If Not DerigaEAdrese(EMail) Then Return False

            Dim Atgr As Boolean = False

            EMail = EMail.Trim

            Try
                If CInt(Zalktis_DAL.DAL.SelectScalar("AddNewUser;email:" & EMail, _
                                                "SELECT count(*) FROM Lietotajs " & _
                                                "WHERE Email='" & Replace(EMail, "'", "''") & "' AND LietotajsID <> " & LietotajsID)) > 0 Then
                    AddUserEventList(LietotajsID, 4, "Pārtraukta e-pasta adreses izlabošana uz " & EMail & ", jo tāds jau pastāv sarakstā citam lietotājam")
                    Msg.DMsg.ShowMessage(WelvadexVersija, "Jūsu jaunievadītā e-pasta adrese jau ir lietotāju sarakstā! Ievadīšana pārtraukta!", Msg.DMsg.MsgButtons.OK, Msg.DMsg.MsgIcons.Warning, "")
                    Return False
                End If

                Zalktis_DAL.DAL.CRUD("UpdateEMail; LietotajsID=" & LietotajsID, _
                                     "UPDATE Lietotajs SET EMail = '" & Replace(EMail, "'", "''") & "', Laiks = '" & Now.ToString("s") & "' " & _
                                         " WHERE LietotajsID = " & LietotajsID, New String() {}, New Object() {})

                Zalktis_DAL.DAL.CRUD("UpdateEMail, Insert LietotajsHistory; LietotajsID=" & LietotajsID, _
                     "INSERT INTO LietotajsHistory " & _
                         " SELECT LietotajsID, Email, Vards, Uzvards, Hash, HashDate, LomaID, Laiks, " & Sistēmdati.LietID & "  as ChangeByUserID " & _
                         " FROM Lietotajs WHERE LietotajsID = " & LietotajsID, New String() {}, New Object() {})

                Atgr = True
                AddUserEventList(LietotajsID, 3, "Mainīta EMail, jaunā adrese:" & EMail)

            Catch ex As Exception
                Atgr = False
                KludaEx("UpdateEMail;LietotajsID=; " & LietotajsID, ex)
            Finally

            End Try
            Return Atgr
        End Function

        ''' <summary>
        ''' Izmaina lietotāja datus
        ''' </summary>
        ''' <param name="LietotajsID"></param>
        ''' <param name="Vards"></param>
        ''' <param name="Uzvards"></param>
        ''' <param name="LomaID"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function UpdateUser(ByVal LietotajsID As Integer, ByVal Vards As String, ByVal Uzvards As String, ByVal LomaID As Integer) As Boolean
            ' LomaID must be 0, 1 or 2, the stored Loma values; -1 is rejected too.
            If LietotajsID = -1 Then Return False
            If LomaID > 2 Or LomaID < 0 Then Return False

            Dim Atgr As Boolean = False

            Try
                Zalktis_DAL.DAL.CRUD("UpdateUser; LietotajsID=" & LietotajsID, _
                                     "UPDATE Lietotajs SET " & _
                                     " Vards= '" & sql_txt(Vards) & "', " & _
                                     " Uzvards = '" & sql_txt(Uzvards) & "', " & _
                                     " LomaID = " & LomaID & ", Laiks = '" & Now.ToString("s") & "' " & _
                     " WHERE LietotajsID = " & LietotajsID, New String() {}, New Object() {})

                Zalktis_DAL.DAL.CRUD("UpdateUzser, Insert LietotajsHistory; LietotajsID=" & LietotajsID, _
                     "INSERT INTO LietotajsHistory " & _
                         "  SELECT LietotajsID, Email, Vards, Uzvards, Hash, HashDate, LomaID, Laiks, " & Sistēmdati.LietID & "  as ChangeByUserID " & _
                                 " FROM Lietotajs WHERE LietotajsID = " & LietotajsID, New String() {}, New Object() {})

                Atgr = True
                ' sql_txt takes its argument ByRef, so Vards and Uzvards here already hold
                ' trimmed, apostrophe-doubled text. AddUserEventList then escapes the description
                ' once more.
                AddUserEventList(LietotajsID, 3, "Mainīta Lietotāja dati, vārds:" & Vards & "; Uzvards:" & Uzvards & ";Loma:Loma")

            Catch ex As Exception
                Atgr = False
                KludaEx("UpdateUser;LietotajsID=; " & LietotajsID, ex)
            Finally

            End Try

            Return Atgr
        End Function

        ''' <summary>
        ''' Pievieno ierakstu lietotāju darbību žurnālā
        ''' </summary>
        ''' <param name="UserID">Lietotājs, par kuru ir ieraksts</param>
        ''' <param name="EventCode"></param>
        ''' <param name="Description">Kāda veida aktivitāte notika</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function AddUserEventList(ByVal UserID As Integer, ByVal EventCode As Integer, ByVal Description As String) As Boolean
            ' Inserts one UserEventList row with the event code, the escaped description, the
            ' machine GUID and the logged-in LietID as ChangeByUserID. Returns True on success. On
            ' failure it shows the KludaEx report and returns False, so callers that ignore the
            ' result carry on.
            AddUserEventList = False

            Try
                Zalktis_DAL.DAL.CRUD("AddUserDataEventList", _
                                     "INSERT INTO UserEventList (UserID, Laiks, EventCode, Description, Machine, ChangeByUserID) " & _
                                           " VALUES ( " & UserID & ", '" & Now.ToString("s") & "', " & EventCode & ", " & _
                                               "'" & sql_txt(Description) & "', " & _
                                               "'" & GetMachineGuid() & "', " & _
                                               " " & Sistēmdati.LietID & _
                                           ")", New String() {}, New Object() {})
                AddUserEventList = True

            Catch ex As Exception
                KludaEx("AddUserDarbībasžurnāls;ID=; " & AddUserEventList, ex)
                AddUserEventList = False
            Finally

            End Try
        End Function

        ''' <summary>
        ''' Reģistrē lietotāja ienākšanu
        ''' </summary>
        ''' <param name="LietotajsID"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function AddUserLogIN(ByVal LietotajsID As Integer) As Integer
            ' Opens a session by inserting a LietotajsDarbs row with the current time as TimeIN
            ' and a fixed placeholder TimeOUT, which AddUserLogOUT later overwrites. It then
            ' stores the new row ID and the user's ID in Sistēmdati and logs event 7.
            ' UserSessionID is set to -1 before any work, so a failure leaves no session recorded.
            Dim UserEventID As Integer = -1
            Dim TimeOut As Nullable(Of Date) = Nothing

            Sistēmdati.UserSessionID = -1

            Try
                Using cnn As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)

                    Using cmd As New VistaDBCommand("", cnn)
                        cnn.Open()

                        cmd.CommandText = "INSERT INTO LietotajsDarbs (LietotajsID, TimeIN, TimeOUT, Machine) " & _
                                " VALUES ( " & LietotajsID & ", " & _
                                "'" & Now.ToString("s") & "', " & _
                                " '1001-01-01T00:00:00', " & _
                                "'" & GetMachineGuid() & "' " & _
                                ")"
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = "SELECT @@IDENTITY"
                        ' @@IDENTITY on the same connection, right after the INSERT, gives the new
                        ' LietotajsDarbs ID.
                        UserEventID = cmd.ExecuteScalar

                        cnn.Close()
                    End Using
                End Using

                ' LietID is set before AddUserEventList runs, so the login event already records
                ' this user as ChangeByUserID.
                Sistēmdati.UserSessionID = UserEventID
                Sistēmdati.LietID = LietotajsID
                AddUserEventList(LietotajsID, 7, "Lietotājs ieiet datubāzē; UserSessionID=" & Sistēmdati.UserSessionID)

            Catch ex As Exception
                KludaEx("AddUserLogIN;ID=; " & UserEventID, ex)
                UserEventID = -1
            End Try
            Return UserEventID
        End Function

        ''' <summary>
        ''' Reģistrē lietotāja aiziešanu
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function AddUserLogOUT() As Boolean
            ' Copy of the session ID kept for the error report; it is taken before the fields are
            ' cleared below.
            Dim CurUserSessionID As Integer = Sistēmdati.UserSessionID
            If CurUserSessionID = -1 Then Return False
            Try
                Zalktis_DAL.DAL.CRUD("AddUserLogOut;UserSessionID=" & Sistēmdati.UserSessionID, _
                                     "UPDATE LietotajsDarbs SET TimeOUT = '" & Now.ToString("s") & "' WHERE LietotajsDarbsID = " & Sistēmdati.UserSessionID, New String() {}, New Object() {})

                ' The logout event is written before LietID is cleared, so it still records the
                ' departing user. If the UPDATE throws, the Catch returns False with the session
                ' fields unchanged.
                AddUserEventList(Sistēmdati.LietID, 8, "Lietotājs iziet no datubāzes,UserSessionID=" & Sistēmdati.UserSessionID)
                Sistēmdati.UserSessionID = -1
                Sistēmdati.LietID = -1
                Sistēmdati.LietName = ""
            Catch ex As Exception
                KludaEx("AddUserLogOUT;LietotajDarbsID=; " & CurUserSessionID, ex)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Pārbauda lietotāja tiesības
        ''' </summary>
        ''' <param name="LietotajsID"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Shared Function CheckLoma(ByVal LietotajsID As Integer) As Loma
            ' -1 gives Nenoskaidrots without a query. Otherwise the stored LomaID is converted to
            ' Loma without a range check, so a stored 5 comes back as Loma value 5, which has no
            ' member name. Any failure gives Nenoskaidrots.
            If LietotajsID = -1 Then Return Loma.Nenoskaidrots

            Dim Atgr As Loma

            Try
                Dim LomaIDInDB As Integer = Zalktis_DAL.DAL.SelectScalar("CheckLoma; LietotajsID=" & LietotajsID, _
                                                                         "SELECT LomaID FROM lietotajs WHERE LietotajsID=" & LietotajsID)
                Atgr = LomaIDInDB

            Catch ex As Exception
                Atgr = Loma.Nenoskaidrots
                KludaEx("CheckLoma;LietotajsID=; " & LietotajsID, ex)
            Finally
            End Try

            Return Atgr
        End Function

#Region "CheckPassword"
        ''' <summary>
        ''' Accepts 5 to 20 characters containing no space character: "abcd" and "abc de" fail,
        ''' while "abcde" passes. Only the space character is checked, so a tab is allowed; Nothing
        ''' throws.
        ''' </summary>
        Public Shared Function CheckPassword(ByVal pass As String) As Boolean
            ' Parolei jābūt 5 līdz 20 simbolus garai un bez atstarpēm
            If pass.Length < 5 OrElse pass.Length > 20 Then
                Return False
            ElseIf pass.Contains(" ") Then
                Return False
            Else
                Return True
            End If
        End Function
#End Region

    End Class
#End Region

End Module
