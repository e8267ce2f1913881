' Gathers details about an exception and the machine into an ExceptionData record and turns them
' into a text report. Depending on the channel, the report is shown in a form or a message box. It
' is then appended to Zalktis.log in the database folder, and the record is posted as JSON to the
' ErrMsg route under the LogsAdrese setting. License registrations are posted the same way, and
' failures inside the Try blocks are dropped rather than reported.
Imports System.Security
Imports System.Security.Permissions
Imports System.Security.Principal
Imports System.Net
Imports System.Windows.Forms
Imports Welvadex.Zalktis_Exception_Extension
Imports System.Data.Common
Imports VistaDB
Imports VistaDB.Provider
Imports System.Text
Imports System.IO
Imports System.Net.Http
Imports Newtonsoft.Json
Namespace Zalktis_Exception_Extension
Public Class Logs
    ''' <summary>
    ''' Writes the error text to the log file
    ''' </summary>
    ''' <param name="ErrMsg">Error message to write</param>
    Private Shared Sub WriteToLogFile(ByVal ErrMsg As String)
        TaisitDatubazeMapi()
        Dim direktorijsDatubaze As String = DatubazeMape()
        Dim logFile = direktorijsDatubaze & "\Welvadex.log"
        ' TaisitDatubazeMapi and DatubazeMape run before the Try, so an exception from either one
        ' reaches the caller.
        Try
            ' An existing log is appended to; otherwise the StreamWriter creates it. Both branches
            ' write the message plus a line break in UTF-8.
            If File.Exists(logFile) Then
                Using sw As StreamWriter = File.AppendText(logFile)

                    sw.WriteLine(ErrMsg)
                    sw.Flush()
                    sw.Close()
                End Using
            Else
                Using sw As TextWriter = New StreamWriter(logFile)
                    sw.WriteLine(ErrMsg)
                    sw.Flush()
                    sw.Close()
                End Using
            End If
        Catch ex As Exception
            ' What can you do ?
        End Try
    End Sub
    Private Shared Sub Logieraksts(ByVal Teksts As String)
        Try
            ' True opens Zalktis.log for appending and creates it when absent. This log is written
            ' as UTF-16 (Encoding.Unicode), unlike Welvadex.log.
            Using sw As StreamWriter = New StreamWriter(DatubazeMape() & "\" & "Zalktis.log", True, System.Text.Encoding.Unicode)
                sw.Write("." & Environment.NewLine & Environment.NewLine & Teksts)
                sw.Flush()
                sw.Close()
            End Using
        Catch ex As Exception
            ' kļūdiņā nedaram neko
        End Try
    End Sub
    Private LicRegDataResult As Integer
    ''' <summary>
    ''' Log error on screen then to log file and db
    ''' </summary>
    ''' <param name="ex">The exception to log</param>
    Public Shared Sub WriterExceptionLogRecord(ByVal ex As Exception, Optional Message As String = "", Optional Kanals As Channels = Channels.FileDbPaz)
        Dim i As New ExceptionData
        ' A failure at any step inside this Try skips every later step, including the display, the
        ' file write and the post, and the empty Catch drops it.
        Try
            i.Datums = Now
            i.App = My.Application.Info.AssemblyName
            i.AppVersion = My.Application.Info.Version.Major & "." &
                My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision & "."

            i.AppDate = My.Computer.FileSystem.GetFileInfo(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe").LastWriteTime
            ' The HRESULT number, not the exception's type name, is stored here and later printed
            ' as "ex type".
            i.ExType = ex.HResult()

            If IsNothing(ex.Source) Then
                i.ExSource = "[Null]"
            Else
                i.ExSource = ex.Source
            End If
            i.ExMethod = Convert.ToString(ex.TargetSite)
            If IsNothing(ex.StackTrace) Then
                i.ExStackTrace = "[Null]"
            Else
                i.ExStackTrace = ex.StackTrace
            End If

            If IsNothing(ex.InnerException) Then
                i.ExInnerExcep = "[Null]"
            Else
                ' Only the first inner exception is recorded, as its stack trace and message
                ' joined by a colon.
                i.ExInnerExcep = ex.InnerException.StackTrace & ":" & ex.InnerException.Message
            End If

            i.ExMessage = ex.Message
            ' Frame 1 is the method that called this one. Its file name and line number are
            ' present only when debug symbols are available.
            Dim m As StackFrame = New StackFrame(1, True)
            i.UserMessage = "File:" & m.GetFileName() & ":" & m.GetFileLineNumber().ToString & "; Method:" & m.GetMethod().ToString() & Environment.NewLine & Message

            i.MachineName = IegutDatorVardu()
            i.UserName = IegutLietotajVardu()

            Dim LicInfo As String() = Dazadi.LicInfoInRegister(My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
            ' LicInfoInRegister returns three elements that may be Nothing. Val turns Nothing into
            ' 0, and Convert.ToString turns it into an empty string.
            i.LicInfo1 = Val(LicInfo(0))
            i.LicInfo2 = Val(LicInfo(1))
            i.licInfo3 = Convert.ToString(LicInfo(2))
            i.OsName = Environment.OSVersion.ToString
            i.ReleaseID = "Krivuli nezin"
            i.MonSize = Screen.PrimaryScreen.Bounds.Size.ToString
            i.AppPath = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName.ToString & ".exe"
            ' The connection is constructed only to read the data source path from the connection
            ' string; it is never opened.
            Dim SQLConnection As New VistaDBConnection(cnnArTekosoDB_MultiUserReadWrite)
            i.PathDB = Convert.ToString(SQLConnection.DataSource)
            ' GetDriveType treats the path's first character as a drive letter, so "C:\Data\file"
            ' yields the type of drive C. A path starting with a slash or backslash gives Unknown.
            i.PathDBType = Dazadi.GetDriveType(SQLConnection.DataSource).ToString

            ' Formats 0 and 1 with the current culture's number and currency settings, so the
            ' report shows the user's decimal separator and currency symbol.
            i.NumericFormat = Format(0, "0.00") & "; " &
                FormatCurrency(0, 2) & ", " & 1.ToString("0.00") & ", " & 1.ToString("C")
            i.MachineID = Dazadi.GetMachineGuid()
            i.IP = Dazadi.GetIP()

            Dim Rinda = "Programmas kļūdu paziņojums:" & Environment.NewLine & Environment.NewLine
            ' This timestamp is a second DateTime.Now in round-trip ("o") format, so it can differ
            ' slightly from i.Datums.
            Rinda &= String.Format("******* exception time: {0} ********", DateTime.Now.ToString("o")) & Environment.NewLine
            Rinda &= String.Format("**{0}**{1}**{2}**", i.App, i.AppVersion, i.AppDate) & Environment.NewLine
            Rinda &= String.Format("ex type: {0}", i.ExType) & Environment.NewLine
            Rinda &= String.Format("name of app or object causing ex: {0}", i.ExSource) & Environment.NewLine
            Rinda &= String.Format("ex method: {0}", i.ExMethod) & Environment.NewLine
            Rinda &= String.Format("ex stack: {0}", i.ExStackTrace) & Environment.NewLine
            Rinda &= String.Format("ex inner: {0}", i.ExInnerExcep) & Environment.NewLine
            Rinda &= String.Format("ex msg: {0}", i.ExMessage) & Environment.NewLine
            Rinda &= String.Format("user msg: {0}", i.UserMessage) & Environment.NewLine & "----" & Environment.NewLine
            Rinda &= String.Format("Name: {0}; User: {1}; L: {2}-{3}", i.MachineName, i.UserName, i.LicInfo1, i.LicInfo2) & Environment.NewLine
            Rinda &= String.Format("OS: {0}; ReleaseID: {1}; Mon:{2}", i.OsName, i.ReleaseID, i.MonSize) & Environment.NewLine
            Rinda &= String.Format("AppP: {0}", i.AppPath) & Environment.NewLine
            Rinda &= String.Format("DBPType: {0}; DBP: {1}", i.PathDBType, i.PathDB) & Environment.NewLine
            Rinda &= String.Format("MIP: {0};MID: {1}", i.IP, i.MachineID) & Environment.NewLine
            Rinda &= String.Format("numb: {0}", i.NumericFormat) & Environment.NewLine
            Rinda &= "*" & Environment.NewLine & Environment.NewLine

            ' FileDbPaz (the default) blocks on a modal frmzinojums window, FileDbSysPaz blocks on
            ' a message box, and FileDb shows nothing; every channel then writes the file and
            ' posts the record.
            If Kanals = Channels.FileDbPaz Then
                Dim _LicenceInfo As New frmzinojums
                _LicenceInfo.Text1.Text = Rinda
                _LicenceInfo.ShowDialog()
            End If


            If Kanals = Channels.FileDbSysPaz Then
                MessageBox.Show(Rinda, WelvadexVersija())
            End If

            Logieraksts(Rinda)
            ' WritetoLogdb is an Async Sub, so this call returns at its first Await and the post
            ' finishes later; its errors are caught inside it.
            WritetoLogdb(i)
            Rinda = Nothing
        Catch ex2 As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Selects how WriterExceptionLogRecord shows the report before logging it.
    ''' </summary>
    Enum Channels
        FileDbPaz = 0
        FileDbSysPaz = 1
        FileDb = 2
    End Enum
    Private Shared Async Sub WritetoLogdb(ByVal Record As ExceptionData)
        Dim Endpoint = My.Settings.LogsAdrese
        ' The route name is appended directly, so LogsAdrese must end with a path separator for
        ' the route to become its own segment.
        Endpoint &= "ErrMsg"
        Try
            Dim JsonPayload = JsonConvert.SerializeObject(Record)
            Dim RequestContent = New StringContent(JsonPayload, Encoding.UTF8, "application/json")
            Dim HttpClient = New HttpClient()
            Dim Response As HttpResponseMessage = Await HttpClient.PostAsync(Endpoint, RequestContent)
            ' A non-success status is ignored; nothing is retried or recorded.
            If (Response.IsSuccessStatusCode) Then
                Dim ResponseText = Response.Content.ReadAsStringAsync().Result
            Else

            End If
        Catch [Error] As Exception
        End Try
    End Sub

#Region "Lietotaja reģistrācija"
    Public Shared Async Sub WriteLicenseRegistrationTodb(ByVal App As String, ByVal AppVersion As String,
                                                    ByVal LicInfo1 As Integer, ByVal Licinfo2 As Integer)
        ' The record is filled in before the Try, so only serialization and the post are guarded
        ' by the Catch.
        Dim Registration As New LicRegData
        Registration.DateStamp = Now
        Registration.App = App
        Registration.AppVersion = AppVersion

        Registration.LicInfo1 = LicInfo1
        Registration.LicInfo2 = Licinfo2
        Registration.MachineName = IegutDatorVardu()
        Registration.UserName = IegutLietotajVardu()

        Registration.MachineID = Dazadi.GetMachineGuid()
        Registration.IPAdrese = "ip"
        Dim Endpoint = My.Settings.LogsAdrese
        Endpoint &= "LicRegMsg"
        Try
            Dim JsonPayload = JsonConvert.SerializeObject(Registration)
            Dim RequestContent = New StringContent(JsonPayload, Encoding.UTF8, "application/json")
            Dim HttpClient = New HttpClient()
            Dim Response As HttpResponseMessage = Await HttpClient.PostAsync(Endpoint, RequestContent)
            If (Response.IsSuccessStatusCode) Then
                Dim ResponseText = Response.Content.ReadAsStringAsync().Result
            Else

            End If
        Catch [Error] As Exception
        End Try

    End Sub
#End Region
End Class
End Namespace
