''' <summary>
''' Holds one error record as a flat set of auto-implemented properties with no logic or validation;
''' each property is set on its own, and until assigned, Date properties hold Date.MinValue, Integer
''' ones hold 0 and String ones hold Nothing.
''' </summary>
Public Class ExceptionData
    Public Property Datums As Date
    Public Property App As String
    Public Property AppVersion As String
    Public Property AppDate As Date
    ''' <summary>
    ''' An Integer code rather than a type name; this class defines no meaning for its values.
    ''' </summary>
    Public Property ExType As Integer
    Public Property ExSource As String
    Public Property ExMethod As String
    Public Property ExStackTrace As String
    Public Property ExInnerExcep As String
    Public Property ExMessage As String
    Public Property UserMessage As String
    Public Property MachineName As String
    Public Property UserName As String
    Public Property LicInfo1 As Integer
    Public Property LicInfo2 As Integer
    Public Property licInfo3 As String
    Public Property OsName As String
    Public Property ReleaseID As String
    Public Property MonSize As String
    Public Property AppPath As String
    Public Property PathDB As String
    Public Property PathDBType As String
    Public Property NumericFormat As String
    Public Property MachineID As String
    Public Property IP As String
End Class
