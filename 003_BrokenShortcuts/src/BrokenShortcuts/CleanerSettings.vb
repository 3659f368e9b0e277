' Keeps the cleaner's options in public fields and copies them to and from four named values on a
' registry key that the caller supplies. Load reads each value with a default, Save writes all
' four back, and Reset restores the same defaults without touching the registry.
Namespace BrokenShortcuts
Friend Class CleanerSettings

    Public CleanRecycleBin As Boolean
    Public SkippedFolders As String() = New String() {}
    Public SkipReadonly As Boolean
    Public SkipSystem As Boolean

    Public Sub Load(ByVal key As Microsoft.Win32.RegistryKey)
        CleanRecycleBin = RegistryValueReader.GetValue(Of Boolean)(key, "RecycleBin", False)
        ' Falls back to an empty array, so SkippedFolders stays non-null after Load, as it is
        ' after Reset and construction.
        SkippedFolders = RegistryValueReader.GetValue(Of String())(key, "SkippedFolders", New String() {})
        SkipReadonly = RegistryValueReader.GetValue(Of Boolean)(key, "SkipReadonly", False)
        SkipSystem = RegistryValueReader.GetValue(Of Boolean)(key, "SkipSystem", False)
    End Sub

    Public Sub Reset()
        CleanRecycleBin = False
        SkippedFolders = New String() {}
        SkipReadonly = False
        SkipSystem = False
    End Sub

    Public Sub Save(ByVal key As Microsoft.Win32.RegistryKey)
        key.SetValue("RecycleBin", CObj(CleanRecycleBin))
        ' A string array passed to SetValue is stored as a multi-string registry value.
        key.SetValue("SkippedFolders", CObj(SkippedFolders))
        key.SetValue("SkipReadonly", CObj(SkipReadonly))
        key.SetValue("SkipSystem", CObj(SkipSystem))
    End Sub

End Class
End Namespace
