Namespace My.Resources

    ' The images of Resources.resx, read through one ResourceManager.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property laser_sign() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("laser_sign"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Matchbox_logo_vertical() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Matchbox_logo_vertical"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
