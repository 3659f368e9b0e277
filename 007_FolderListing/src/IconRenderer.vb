''' <summary>
''' The small icons of the folder tree's items: one list, shared by the tree and the icons saved
''' for the web page. Index 0 is a folder, 1 a file.
''' </summary>
Friend NotInheritable Class IconRenderer
    Public Const FolderIndex As Integer = 0
    Public Const FileIndex As Integer = 1

    Private Shared _smallImages As ImageList

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property SmallImages As ImageList
        Get
            If _smallImages Is Nothing Then
                _smallImages = New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16)}
                For Each png As Byte() In New Byte()() {Properties.Resources2.FolderIconBytes, Properties.Resources2.FileIconBytes}
                    _smallImages.Images.Add(Image.FromStream(New IO.MemoryStream(png)))
                Next
            End If
            Return _smallImages
        End Get
    End Property

    ''' <summary>
    ''' The icon at the index; not transparent, it is drawn on the window colour.
    ''' </summary>
    Public Shared Function GetSmallIcon(ByVal index As Integer, ByVal transparent As Boolean) As Icon
        Using bitmap As New Bitmap(16, 16)
            Using g As Graphics = Graphics.FromImage(bitmap)
                If Not transparent Then g.Clear(SystemColors.Window)
                g.DrawImage(SmallImages.Images(index), 0, 0, 16, 16)
            End Using
            Return Icon.FromHandle(bitmap.GetHicon())
        End Using
    End Function
End Class
