Namespace My

    ''' <summary>
    ''' The database connection that veritabani.bag builds. The defaults point at this machine;
    ''' Plates.exe.config can point the program at another server without a rebuild.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("localhost")>
        Public ReadOnly Property ServerName() As String
            Get
                Return CType(Me("ServerName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("plates")>
        Public ReadOnly Property DatabaseName() As String
            Get
                Return CType(Me("DatabaseName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("plates")>
        Public ReadOnly Property DbUser() As String
            Get
                Return CType(Me("DbUser"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("plates")>
        Public ReadOnly Property DbPassword() As String
            Get
                Return CType(Me("DbPassword"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Plates.My.MySettings
            Get
                Return Global.Plates.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
