Namespace My

    ''' <summary>
    ''' The program's settings, in app.config (SWC5090.exe.config beside the program). UpdateServer
    ''' is the address of the update server that ? > Updates asks for the latest version: the update
    ''' server stand-in on this machine (stubs/UpdateServer). DebugPwd is the pwd= argument that
    ''' starts the program in debug mode.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As MySettings = CType(Synchronized(New MySettings()), MySettings)

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8090")>
        Public ReadOnly Property UpdateServer() As String
            Get
                Return CType(Me("UpdateServer"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("r&d")>
        Public ReadOnly Property DebugPwd() As String
            Get
                Return CType(Me("DebugPwd"), String)
            End Get
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property

    End Module

End Namespace
