Namespace My.Resources
    'The companion's tray icons.
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Sys_Notifier.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property live_tuner_1() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("live_tuner_1"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Notty_Info() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Notty_Info"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
