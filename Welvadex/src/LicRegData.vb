''' <summary>
''' Carries a stamp, app, license, machine and user values as plain auto-implemented properties;
''' unset values stay Date.MinValue, 0 or Nothing.
''' </summary>
Public Class LicRegData
    Public Property DateStamp As Date
    Public Property App As String
    Public Property AppVersion As String
    Public Property LicInfo1 As Integer
    Public Property LicInfo2 As Integer
    Public Property MachineName As String
    Public Property UserName As String
    Public Property IPAdrese As String
    Public Property MachineID As String
End Class
