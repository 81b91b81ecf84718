Namespace My.Resources

    'The project's resources, read through a ResourceManager.
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ProxyChecker.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property dark_text_logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dark_text_logo"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
