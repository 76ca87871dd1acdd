Namespace My.Resources
    'The button images of Form1, from Resources.resx.
    Friend Module Resources
        Private resourceMan As System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Nextarrow() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("Nextarrow"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property makeMot() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("makeMot"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property questionmark() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("questionmark"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("Save"), Bitmap)
            End Get
        End Property
    End Module
End Namespace
