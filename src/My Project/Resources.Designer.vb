Namespace My.Resources

    'The strongly typed resources of My Project/Resources.resx, written as the resource generator writes them.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("SMSSending.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property applications4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("applications4"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property billard_balls() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("billard_balls"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property billard_balls2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("billard_balls2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property off_line() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("off_line"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property on_line() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("on_line"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
