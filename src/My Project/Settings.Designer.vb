Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' The serial port the controller is on.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property seriale() As String
            Get
                Return CType(Me("seriale"), String)
            End Get
            Set(value As String)
                Me("seriale") = value
            End Set
        End Property

        ' The controller's Modbus node.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property indirizzo() As Integer
            Get
                Return CType(Me("indirizzo"), Integer)
            End Get
            Set(value As Integer)
                Me("indirizzo") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.GalreRix.My.MySettings
            Get
                Return Global.GalreRix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
