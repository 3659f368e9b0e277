''' <summary>
''' The row marks of the tools' lists, from the extension's resources.
''' </summary>
Friend Module ResourceImages
    Friend ReadOnly Property Folder16 As Bitmap
        Get
            Return CType(Resources.MenuIcons.ResourceManager.GetObject("Folder16"), Bitmap)
        End Get
    End Property

    Friend ReadOnly Property SmallTick16 As Bitmap
        Get
            Return CType(Resources.MenuIcons.ResourceManager.GetObject("SmallTick16"), Bitmap)
        End Get
    End Property
End Module
