Namespace My.Resources

    'Strongly typed access to the images in Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WebSiteSubmitter.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Abstract_Blue_backgrounds_26() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Abstract_Blue_backgrounds_26"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
