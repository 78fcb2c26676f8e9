Namespace My
    ''' <summary>The user's settings, kept for the next start by My.Settings.Save().</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As MySettings = CType(Synchronized(New MySettings()), MySettings)

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")>
        Public Property db_rootPath() As String
            Get
                Return CType(Me("db_rootPath"), String)
            End Get
            Set(value As String)
                Me("db_rootPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")>
        Public Property mainwidth() As Integer
            Get
                Return CType(Me("mainwidth"), Integer)
            End Get
            Set(value As Integer)
                Me("mainwidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")>
        Public Property mainheight() As Integer
            Get
                Return CType(Me("mainheight"), Integer)
            End Get
            Set(value As Integer)
                Me("mainheight") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
