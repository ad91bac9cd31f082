Namespace My.Resources

    '''<summary>
    '''  The project's pictures in Resources.resx (blank placeholders).
    '''</summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("LanriRix.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Circular_Column() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Circular_Column"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Circular_Column_Edge() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Circular_Column_Edge"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Circular_Column_Corner() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Circular_Column_Corner"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rectangular_Column() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rectangular_Column"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rectangular_Column_Edge() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rectangular_Column_Edge"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rectangular_Column_Corner() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rectangular_Column_Corner"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
