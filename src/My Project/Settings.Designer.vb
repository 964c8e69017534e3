Namespace My

    ''' <summary>
    ''' The choices made in Setup, kept per user between runs.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("OpenVMS")>
        Public Property savedSystem() As String
            Get
                Return CType(Me("savedSystem"), String)
            End Get
            Set(value As String)
                Me("savedSystem") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Nothing")>
        Public Property savedAction() As String
            Get
                Return CType(Me("savedAction"), String)
            End Get
            Set(value As String)
                Me("savedAction") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("White")>
        Public Property savedFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("savedFontColor"), Global.System.Drawing.Color)
            End Get
            Set(value As Global.System.Drawing.Color)
                Me("savedFontColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property savedShowSetup() As Boolean
            Get
                Return CType(Me("savedShowSetup"), Boolean)
            End Get
            Set(value As Boolean)
                Me("savedShowSetup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property savedMonOff() As Boolean
            Get
                Return CType(Me("savedMonOff"), Boolean)
            End Get
            Set(value As Boolean)
                Me("savedMonOff") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property savedCountdownSecondsIndex() As Integer
            Get
                Return CType(Me("savedCountdownSecondsIndex"), Integer)
            End Get
            Set(value As Integer)
                Me("savedCountdownSecondsIndex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property savedDispCont() As Boolean
            Get
                Return CType(Me("savedDispCont"), Boolean)
            End Get
            Set(value As Boolean)
                Me("savedDispCont") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Legacy.My.MySettings
            Get
                Return Global.Legacy.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
