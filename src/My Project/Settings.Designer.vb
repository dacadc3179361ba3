Namespace My

    ''' <summary>
    ''' The program's settings. The help and manual targets default to the help page shipped beside
    ''' the program; the other addresses are empty until set in the program's configuration.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("help.html")>
        Public Property HelpPage() As String
            Get
                Return CType(Me("HelpPage"), String)
            End Get
            Set(value As String)
                Me("HelpPage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("help.html")>
        Public Property TechnicalManual() As String
            Get
                Return CType(Me("TechnicalManual"), String)
            End Get
            Set(value As String)
                Me("TechnicalManual") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property TutorialVideo() As String
            Get
                Return CType(Me("TutorialVideo"), String)
            End Get
            Set(value As String)
                Me("TutorialVideo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ContactAddress() As String
            Get
                Return CType(Me("ContactAddress"), String)
            End Get
            Set(value As String)
                Me("ContactAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BugReportAddress() As String
            Get
                Return CType(Me("BugReportAddress"), String)
            End Get
            Set(value As String)
                Me("BugReportAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property VersionPage() As String
            Get
                Return CType(Me("VersionPage"), String)
            End Get
            Set(value As String)
                Me("VersionPage") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.TalsaRia.My.MySettings
            Get
                Return Global.TalsaRia.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
