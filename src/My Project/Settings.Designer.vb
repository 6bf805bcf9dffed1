Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' Program settings. UpdateSite is the web folder that holds version.txt, the download page,
    ''' the release notes and the licence agreement; it points at this machine.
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
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8080/")>
        Public Property UpdateSite() As String
            Get
                Return CType(Me("UpdateSite"), String)
            End Get
            Set(value As String)
                Me("UpdateSite") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.ZennoNo.My.MySettings
            Get
                Return Global.ZennoNo.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
