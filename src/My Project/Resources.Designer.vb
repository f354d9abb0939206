Namespace My.Resources

    ''' <summary>
    ''' The project's images, read from My Project/Resources.resx. The art is missing, so each
    ''' image is a blank placeholder of the size the form uses.
    ''' </summary>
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

        Friend ReadOnly Property bg_maindg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg_maindg"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property title() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("title"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property triangle() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("triangle"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
