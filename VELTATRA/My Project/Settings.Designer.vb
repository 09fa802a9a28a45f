Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ID_IAE() As String
            Get
                Return CType(Me("ID_IAE"), String)
            End Get
            Set(ByVal value As String)
                Me("ID_IAE") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property controlar_seguidos() As String
            Get
                Return CType(Me("controlar_seguidos"), String)
            End Get
            Set(ByVal value As String)
                Me("controlar_seguidos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property empresa() As String
            Get
                Return CType(Me("empresa"), String)
            End Get
            Set(ByVal value As String)
                Me("empresa") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")> _
        Public Property f_prueba() As Date
            Get
                Return CType(Me("f_prueba"), Date)
            End Get
            Set(ByVal value As Date)
                Me("f_prueba") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property n_serie() As String
            Get
                Return CType(Me("n_serie"), String)
            End Get
            Set(ByVal value As String)
                Me("n_serie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property pass_local() As String
            Get
                Return CType(Me("pass_local"), String)
            End Get
            Set(ByVal value As String)
                Me("pass_local") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property prueba() As String
            Get
                Return CType(Me("prueba"), String)
            End Get
            Set(ByVal value As String)
                Me("prueba") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property registrado() As String
            Get
                Return CType(Me("registrado"), String)
            End Get
            Set(ByVal value As String)
                Me("registrado") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ruta_bd_h() As String
            Get
                Return CType(Me("ruta_bd_h"), String)
            End Get
            Set(ByVal value As String)
                Me("ruta_bd_h") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("localhost")> _
        Public Property serv_local() As String
            Get
                Return CType(Me("serv_local"), String)
            End Get
            Set(ByVal value As String)
                Me("serv_local") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tp_p_servidor() As String
            Get
                Return CType(Me("tp_p_servidor"), String)
            End Get
            Set(ByVal value As String)
                Me("tp_p_servidor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property tp_p_si_o_no() As Boolean
            Get
                Return CType(Me("tp_p_si_o_no"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("tp_p_si_o_no") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ult_com_IAD() As String
            Get
                Return CType(Me("ult_com_IAD"), String)
            End Get
            Set(ByVal value As String)
                Me("ult_com_IAD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ult_version_autorizada() As String
            Get
                Return CType(Me("ult_version_autorizada"), String)
            End Get
            Set(ByVal value As String)
                Me("ult_version_autorizada") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tp_p_usuario() As String
            Get
                Return CType(Me("tp_p_usuario"), String)
            End Get
            Set(ByVal value As String)
                Me("tp_p_usuario") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tp_p_password() As String
            Get
                Return CType(Me("tp_p_password"), String)
            End Get
            Set(ByVal value As String)
                Me("tp_p_password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("localhost")> _
        Public Property servidor_smtp() As String
            Get
                Return CType(Me("servidor_smtp"), String)
            End Get
            Set(ByVal value As String)
                Me("servidor_smtp") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.VELTATRA.My.MySettings
            Get
                Return Global.VELTATRA.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
