' The settings that the program reads through My.Settings (MdlsGraphic.vb).
Namespace My
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Control")>
        Public Property cmd_BackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("cmd_BackColor"), Global.System.Drawing.Color)
            End Get
            Set(value As Global.System.Drawing.Color)
                Me("cmd_BackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Control")>
        Public Property Form_BackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Form_BackColor"), Global.System.Drawing.Color)
            End Get
            Set(value As Global.System.Drawing.Color)
                Me("Form_BackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("White")>
        Public Property Taghvim_BackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Taghvim_BackColor"), Global.System.Drawing.Color)
            End Get
            Set(value As Global.System.Drawing.Color)
                Me("Taghvim_BackColor") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Sarresid.My.MySettings
            Get
                Return Global.Sarresid.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
