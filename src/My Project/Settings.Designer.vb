Namespace My

    ' User-scoped settings: what Start saved last (Sichern) fills the fields at the next start.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property XLSDatei() As String
            Get
                Return CType(Me("XLSDatei"), String)
            End Get
            Set(ByVal value As String)
                Me("XLSDatei") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ICSDatei() As String
            Get
                Return CType(Me("ICSDatei"), String)
            End Get
            Set(ByVal value As String)
                Me("ICSDatei") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property FTPCheck() As Boolean
            Get
                Return CType(Me("FTPCheck"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FTPCheck") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FTPServer() As String
            Get
                Return CType(Me("FTPServer"), String)
            End Get
            Set(ByVal value As String)
                Me("FTPServer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FTPBenutzer() As String
            Get
                Return CType(Me("FTPBenutzer"), String)
            End Get
            Set(ByVal value As String)
                Me("FTPBenutzer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FTPPasswort() As String
            Get
                Return CType(Me("FTPPasswort"), String)
            End Get
            Set(ByVal value As String)
                Me("FTPPasswort") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.XLS2ICS.My.MySettings
            Get
                Return Global.XLS2ICS.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
