Namespace My

    ' The connection settings frmMain reads and frmCauHinhKetNoi saves (user scope).
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property servername() As String
            Get
                Return CType(Me("servername"), String)
            End Get
            Set(ByVal value As String)
                Me("servername") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property databasename() As String
            Get
                Return CType(Me("databasename"), String)
            End Get
            Set(ByVal value As String)
                Me("databasename") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property usenameconnect() As String
            Get
                Return CType(Me("usenameconnect"), String)
            End Get
            Set(ByVal value As String)
                Me("usenameconnect") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property pasconect() As String
            Get
                Return CType(Me("pasconect"), String)
            End Get
            Set(ByVal value As String)
                Me("pasconect") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Zalvavia.My.MySettings
            Get
                Return Global.Zalvavia.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
