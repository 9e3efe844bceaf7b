Namespace My

    'The program's settings (My Project/Settings.settings), kept per user.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        'Set to 1 once the password reminder has been shown.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property firstUse() As Integer
            Get
                Return CType(Me("firstUse"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("firstUse") = value
            End Set
        End Property

        'The address of the update site, ending in "/": it serves version.txt and JallaVel.exe.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8000/")> _
        Public Property UpdateSite() As String
            Get
                Return CType(Me("UpdateSite"), String)
            End Get
            Set(ByVal value As String)
                Me("UpdateSite") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.JallaVel.My.MySettings
            Get
                Return Global.JallaVel.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
