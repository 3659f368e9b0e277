Namespace App.Shell
    ''' <summary>
    ''' Which entries of a folder DirectoryEntries returns.
    ''' </summary>
    Public Enum EntryKind
        Files
        Directories
        All
    End Enum
End Namespace
