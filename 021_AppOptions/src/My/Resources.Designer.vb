Namespace My.Resources

    ''' <summary>
    ''' The images of Resources.resx. The form's own images are missing, so these are blank
    ''' placeholders of the same names.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("App.Options.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property warning() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warning"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property db() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("db"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property db_binary() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("db_binary"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property element() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("element"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lstimgRegKeys() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lstimgRegKeys"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lstimgStringValue() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lstimgStringValue"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lstimgBinaryValue() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lstimgBinaryValue"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lstimgDwordValue() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lstimgDwordValue"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
