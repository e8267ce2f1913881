Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports TenTec.Windows.iGridLib
Imports System.Diagnostics.FileVersionInfo
Imports System.Data.Common
Imports VistaDB
Imports VistaDB.Provider
Imports System.IO
Imports System.Net.Dns
Imports System.Net
Imports System.Net.Sockets
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Devices
Namespace Zalktis_Exception_Extension
Public Class Dazadi
    ''' <summary>
    ''' Reads VB GetSetting values under Quarevel\Welvadex. Keys are the major and minor version
    ''' padded to four digits plus 1, 2 or 3: version 2.3 reads "000200031". Always returns three
    ''' elements, left Nothing when entries 1 and 2 are both empty. If only one is empty, CInt fails
    ''' and KludaEx is called.
    ''' </summary>
    Friend Shared Function LicInfoInRegister(ByVal Majors As Integer, ByVal Minors As Integer) As String()
        Dim result As String()
        ReDim result(2)
        Try
            If GetSetting("Quarevel", "Welvadex", Majors.ToString("0000") &
                          Minors.ToString("0000") & "1") & "-" &
                         GetSetting("Quarevel", "Welvadex", Majors.ToString("0000") &
                          Minors.ToString("0000") & "2") <> "-" Then
                result(0) = (CInt(GetSetting("Quarevel", "Welvadex", Majors.ToString("0000") &
                          Minors.ToString("0000") & "1"))).ToString
                result(1) = (CInt(GetSetting("Quarevel", "Welvadex", Majors.ToString("0000") &
                          Minors.ToString("0000") & "2"))).ToString
                result(2) = GetSetting("Quarevel", "Welvadex", Majors.ToString("0000") &
                          Minors.ToString("0000") & "3").ToString
            End If
        Catch ex As Exception
            KludaEx("", ex)
        Finally

        End Try
        Return result
    End Function
    Friend Shared Function GetMachineGuid() As String
        Dim result As String = ""
        Try
            ' On a 64-bit OS the Registry64 view is opened explicitly so a 32-bit process reads
            ' the real key instead of the redirected one.
            If Not Environment.Is64BitOperatingSystem Then
                'Searching in the 32bit region
                result = Convert.ToString(My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Cryptography")?.GetValue("MachineGuid"))
            Else
                'Searching in the 64bit region
                Dim regVar = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry64)
                regVar = regVar.OpenSubKey("SOFTWARE\\Microsoft\\Cryptography")
                result = Convert.ToString(regVar?.GetValue("MachineGuid"))
            End If

        Catch ex As Exception
            ' The cursor is reset before reporting. Any failure, or a machine with no such key, returns
            ' "": KludaEx's log record calls this function again, so a missing key must not throw.
            Cursor.Current = Cursors.Default
            KludaEx("nav", ex)
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Uses the first character as the drive letter, so "D:\Data\a.vdb" queries "D". Empty paths
    ''' and paths starting with "/" or "\" (UNC) give Unknown, as do lookup errors.
    ''' </summary>
    Friend Shared Function GetDriveType(Fails As String) As DriveType
        Fails = Fails.Trim
        If Fails = "" Then
            Return DriveType.Unknown
        Else

            Try

                If Fails.Substring(0, 1) <> "/" And Fails.ToString.Substring(0, 1) <> "\" Then
                    Return My.Computer.FileSystem.GetDriveInfo(Fails.ToString.Substring(0, 1)).DriveType
                Else
                    Return DriveType.Unknown
                End If
            Catch ex As Exception
                KludaEx("Fails:" & Fails, ex)
                Return DriveType.Unknown
            Finally
            End Try
            Return DriveType.Unknown
        End If
    End Function
    ''' <summary>
    ''' Returns the first IPv4 address of this host. Otherwise it returns descriptive text, so
    ''' callers must not parse the result as an address.
    ''' </summary>
    Friend Shared Function GetIP() As String
        Try
            Dim strHostName As String = Convert.ToString(GetHostName())
            Dim iphe As IPHostEntry = Dns.GetHostEntry(strHostName)
            'Return the first IPv4 address of the host
            For Each ipheal As IPAddress In iphe.AddressList
                If ipheal.AddressFamily = AddressFamily.InterNetwork Then

                    Return ipheal.ToString
                End If
            Next
            Return "Not Know. Computername:" & strHostName
        Catch ex As Exception
            Return "Not Know!"
        End Try

    End Function

End Class
End Namespace
