Namespace Updater
''' <summary>
''' The user's settings, kept across runs in the user's profile once Save is called.
''' </summary>
Class Configuration
    Inherits Global.System.Configuration.ApplicationSettingsBase

    ''' <summary>
    ''' Synchronized wraps the instance so that access to its settings is serialized. Every caller
    ''' shares this single instance: values persist only after Save, and Reload rereads the stored
    ''' values and drops unsaved changes.
    ''' </summary>
    Friend Shared ReadOnly Property Settings As Configuration = DirectCast(Synchronized(New Configuration()), Configuration)

    ''' <summary>
    ''' UserScopedSetting stores the value per user. DefaultSettingValue applies until a value has
    ''' been saved.
    ''' </summary>
    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")>
    Public Property UserName As String
        Get
            ' The indexer key must match a declared setting's name, or it throws
            ' SettingsPropertyNotFoundException.
            Return CStr(Me("UserName"))
        End Get
        Set(value As String)
            Me("UserName") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")>
    Public Property Password As String
        Get
            Return CStr(Me("Password"))
        End Get
        Set(value As String)
            Me("Password") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")>
    Public Property DownloadPath As String
        Get
            Return CStr(Me("DownloadPath"))
        End Get
        Set(value As String)
            Me("DownloadPath") = value
        End Set
    End Property

    ''' <summary>
    ''' The default is given as text and converted to Boolean when the setting is first read.
    ''' </summary>
    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
    Public Property StartMinimized As Boolean
        Get
            ' CBool converts the stored object to Boolean.
            Return CBool(Me("StartMinimized"))
        End Get
        Set(value As Boolean)
            Me("StartMinimized") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
    Public Property LogErrors As Boolean
        Get
            Return CBool(Me("LogErrors"))
        End Get
        Set(value As Boolean)
            Me("LogErrors") = value
        End Set
    End Property
End Class
End Namespace
