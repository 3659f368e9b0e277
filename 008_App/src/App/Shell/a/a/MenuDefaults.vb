Namespace App.Shell.a.a
    ''' <summary>
    ''' Options of a PopupMenu built on an existing native menu.
    ''' </summary>
    Public Enum MenuDefaults
        None = 0
    End Enum
End Namespace
