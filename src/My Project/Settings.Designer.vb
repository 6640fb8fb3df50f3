Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        '''<summary>Indirizzo del server FTP che riceve le buste paga.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("203.0.113.10")> _
        Public ReadOnly Property ServerFtp() As String
            Get
                Return CType(Me("ServerFtp"), String)
            End Get
        End Property

        '''<summary>Utente e password del server FTP: solo nel file di configurazione, non nel programma.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute()> _
        Public ReadOnly Property UtenteFtp() As String
            Get
                Return CType(Me("UtenteFtp"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute()> _
        Public ReadOnly Property PasswordFtp() As String
            Get
                Return CType(Me("PasswordFtp"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.BustePaga_Medici.My.MySettings
            Get
                Return Global.BustePaga_Medici.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
