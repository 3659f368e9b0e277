Namespace My.Resources

    ''' <summary>
    ''' The images of ImageResources.resx. The suite's own images are missing, so these are blank
    ''' placeholders of the same names and sizes.
    ''' </summary>
    Friend Module ImageResources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ImageResources", GetType(ImageResources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property misc_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("misc_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ok_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ok_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Information() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Information"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Question() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Question"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Warning() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Warning"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PickerImage() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PickerImage"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
