Namespace My

    ''' <summary>
    ''' The project's user-scoped settings, in the form the settings designer writes them.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared ReadOnly defaultInstance As MySettings = CType(Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("3000")>
        Public Property MinFileSize() As Integer
            Get
                Return CType(Me("MinFileSize"), Integer)
            End Get
            Set(value As Integer)
                Me("MinFileSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("15000")>
        Public Property MaxFileSize() As Integer
            Get
                Return CType(Me("MaxFileSize"), Integer)
            End Get
            Set(value As Integer)
                Me("MaxFileSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>
        Public Property CheckUpdate() As Integer
            Get
                Return CType(Me("CheckUpdate"), Integer)
            End Get
            Set(value As Integer)
                Me("CheckUpdate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property RemeberStartDate() As Boolean
            Get
                Return CType(Me("RemeberStartDate"), Boolean)
            End Get
            Set(value As Boolean)
                Me("RemeberStartDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property ToTray() As Boolean
            Get
                Return CType(Me("ToTray"), Boolean)
            End Get
            Set(value As Boolean)
                Me("ToTray") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SendErrors() As Boolean
            Get
                Return CType(Me("SendErrors"), Boolean)
            End Get
            Set(value As Boolean)
                Me("SendErrors") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property NoError() As Boolean
            Get
                Return CType(Me("NoError"), Boolean)
            End Get
            Set(value As Boolean)
                Me("NoError") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property UpdateUrl() As String
            Get
                Return CType(Me("UpdateUrl"), String)
            End Get
            Set(value As String)
                Me("UpdateUrl") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("smtp-20.1gb.ru")>
        Public Property SmtpHost() As String
            Get
                Return CType(Me("SmtpHost"), String)
            End Get
            Set(value As String)
                Me("SmtpHost") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("25")>
        Public Property SmtpPort() As Integer
            Get
                Return CType(Me("SmtpPort"), Integer)
            End Get
            Set(value As Integer)
                Me("SmtpPort") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Garvilix.My.MySettings
            Get
                Return Global.Garvilix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
