Namespace My
    'protime: 0 fast, 1 medium, 2 slow check interval; timetoopt: the scheduled run as "HH:mm";
    'timetooptdate: the date of the last scheduled run.
    <Global.System.Configuration.SettingsProvider(GetType(Global.System.Configuration.LocalFileSettingsProvider))> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared ReadOnly addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")> _
        Public Property protime() As Integer
            Get
                Return CType(Me("protime"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("protime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")> _
        Public Property timetoopt() As String
            Get
                Return CType(Me("timetoopt"), String)
            End Get
            Set(ByVal value As String)
                Me("timetoopt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")> _
        Public Property timetooptdate() As String
            Get
                Return CType(Me("timetooptdate"), String)
            End Get
            Set(ByVal value As String)
                Me("timetooptdate") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Sys_Notifier.My.MySettings
            Get
                Return Global.Sys_Notifier.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
