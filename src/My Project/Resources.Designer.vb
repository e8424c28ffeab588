Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("HDM350.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property icon_base() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_base"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 背景2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("背景2"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
