Namespace My

    ' The user-scoped settings of My Project/Settings.settings: the quote font and colour that
    ' FormSettings saves and Form1_Load restores.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("12")>
        Public Property FontSize() As Integer
            Get
                Return CType(Me("FontSize"), Integer)
            End Get
            Set
                Me("FontSize") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Regular")>
        Public Property FontStyle() As Global.System.Drawing.FontStyle
            Get
                Return CType(Me("FontStyle"), Global.System.Drawing.FontStyle)
            End Get
            Set
                Me("FontStyle") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("-16777216")>
        Public Property TextColor() As Integer
            Get
                Return CType(Me("TextColor"), Integer)
            End Get
            Set
                Me("TextColor") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.QuoteView.My.MySettings
            Get
                Return Global.QuoteView.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
