Namespace My

    ''' <summary>
    ''' The user's settings, kept between runs: Presound is the menu's sound choice.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Presound() As Boolean
            Get
                Return CType(Me("Presound"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Presound") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.GoalProSoccer.My.MySettings
            Get
                Return Global.GoalProSoccer.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
