Namespace My

    ' The user settings that Pistol_Target_Load reads and Pistol_Target_FormClosed saves.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property com1_no() As Integer
            Get
                Return CType(Me("com1_no"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("com1_no") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property com1_bps() As Integer
            Get
                Return CType(Me("com1_bps"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("com1_bps") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property 競技名() As Integer
            Get
                Return CType(Me("競技名"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("競技名") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property 拡大_flag() As Integer
            Get
                Return CType(Me("拡大_flag"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("拡大_flag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ファイナル() As Integer
            Get
                Return CType(Me("ファイナル"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ファイナル") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property 選手名() As String
            Get
                Return CType(Me("選手名"), String)
            End Get
            Set(ByVal value As String)
                Me("選手名") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property 所属() As String
            Get
                Return CType(Me("所属"), String)
            End Get
            Set(ByVal value As String)
                Me("所属") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property サウンド() As String
            Get
                Return CType(Me("サウンド"), String)
            End Get
            Set(ByVal value As String)
                Me("サウンド") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Pistol_Tartget.My.MySettings
            Get
                Return Global.Pistol_Tartget.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
