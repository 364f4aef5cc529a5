Namespace My.Resources
    'The optimizer's background art.
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Sys_Optimizer_v1._0.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property SysOptimizertopsd() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SysOptimizertopsd"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
