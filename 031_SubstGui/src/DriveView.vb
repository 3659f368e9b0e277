''' <summary>
''' The list of mapped drives.
''' </summary>
Friend Class DriveView
    Inherits ListView
End Class
