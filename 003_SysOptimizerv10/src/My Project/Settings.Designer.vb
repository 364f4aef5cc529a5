Namespace My
    'Read from "Sys Optimizer.exe.config": "1" switches on the scan at start (clsscanstart), the
    'update check at start (clsUpdatStrt) and emptying the recycle bin during a clean (clsrecycle).
    'UpdateAddress is where the newest version number is read, relative to the program's folder.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")> _
        Public ReadOnly Property clsscanstart() As String
            Get
                Return CType(Me("clsscanstart"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")> _
        Public ReadOnly Property clsUpdatStrt() As String
            Get
                Return CType(Me("clsUpdatStrt"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")> _
        Public ReadOnly Property clsrecycle() As String
            Get
                Return CType(Me("clsrecycle"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("version.txt")> _
        Public ReadOnly Property UpdateAddress() As String
            Get
                Return CType(Me("UpdateAddress"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Sys_Optimizer_v1._0.My.MySettings
            Get
                Return Global.Sys_Optimizer_v1._0.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
