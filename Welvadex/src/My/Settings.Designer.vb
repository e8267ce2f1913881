Namespace My

    ''' <summary>
    ''' The program's settings: the address that error telemetry posts to, and the list of company
    ''' databases that frmSplash offers (a line "name|file" each).
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/api/v1/Zalktis/")>
        Public ReadOnly Property LogsAdrese() As String
            Get
                Return CType(Me("LogsAdrese"), String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Datubazes() As String
            Get
                Return CType(Me("Datubazes"), String)
            End Get
            Set(value As String)
                Me("Datubazes") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Welvadex.My.MySettings
            Get
                Return Global.Welvadex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
