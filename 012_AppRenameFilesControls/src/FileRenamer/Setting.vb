' FileRenamerSettings keeps the renamer's options in shared fields, reads them all from the
' application's settings registry key in its shared constructor, and writes them back only when
' SaveSettings is called. Each registry value is named after a FileRenamer.Setting member.
' Explorer columns are stored as one Int64 bitmask but used as the list ExplorerColumnIndexes: the
' constructor expands the mask into bit positions and SaveSettings packs the list back.
' ReplaceInvalidChars swaps each character that is invalid in a file name for the replacement
' paired with it in ReplaceableChars, or for OtherInvalidCharReplacement.
Imports App.RenameFiles.Controls
Namespace Global.FileRenamer
''' <summary>
''' Member names serve as registry value names through Enum.GetName, so renaming one reads a
''' different value and leaves the stored data behind.
''' </summary>
Enum Setting
    [NameArea]
    ActionIndex
    AutoBackup
    AutoRefresh
    AutoCorrect
    AutoReplace
    AutoRevert
    CommonComlumns
    ExplorerComlumns
    UseExplorerColumns
    InvalidCharsReplacements
    OtherInvalidCharReplacement
End Enum
End Namespace
Friend NotInheritable Class FileRenamerSettings
    Public Shared NameArea As Integer
    Public Shared ActionIndex As Integer
    Public Shared AutoCorrect, AutoRevert, AutoReplace, AutoBackup, AutoRefresh As Boolean

    Public Shared ReadOnly InvalidFileNameChars As Char() = System.IO.Path.GetInvalidFileNameChars
    ''' <summary>
    ''' Order matters: the character at position i is replaced by InvalidCharReplacements(i).
    ''' </summary>
    Public Shared ReadOnly ReplaceableChars As Char() = New Char() {"\"c, "/"c, ":"c, "?"c, Chr(34), "<"c, ">"c, "|"c}
    Public Shared ReadOnly InvalidCharReplacements As String()
    Public Shared OtherInvalidCharReplacement As String

    Public Shared ReadOnly SpecialFolders As String()
    Public Shared ReadOnly SpecialFoldersUnfiltered As String()

    Public Shared CommonColumns As Integer
    Public Shared ExplorerColumns As Int64
    Public Shared UseExplorerColumns As Boolean
    ''' <summary>
    ''' Bit positions set in ExplorerColumns; after loading, SaveSettings rebuilds the mask from
    ''' this list alone, so edits belong here.
    ''' </summary>
    Public Shared ExplorerColumnIndexes As New List(Of Integer)
    ''' <summary>
    ''' Shared field initializers run before the shared constructor body, so the key is ready when
    ''' the reads below use it.
    ''' </summary>
    Public Shared SettingsKey As Microsoft.Win32.RegistryKey = Startup.GetApplication().Settings.Key

    ''' <summary>
    ''' Runs once, before the class is first used; each read names its Setting member and passes a
    ''' default as the third argument.
    ''' </summary>
    Shared Sub New()
        NameArea = RegistryReader.GetValue(Of Integer)(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.NameArea), 0)
        ActionIndex = RegistryReader.GetValue(Of Integer)(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.ActionIndex), 0)
        AutoBackup = RegistryReader.GetValue(Of Boolean)(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.AutoBackup), True)
        AutoRefresh = RegistryReader.GetValue(Of Boolean)(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.AutoRefresh), True)
        AutoCorrect = RegistryReader.GetValue(Of Boolean)(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.AutoCorrect), True)
        AutoRevert = RegistryReader.GetValue(Of Boolean)(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.AutoRevert), True)
        AutoReplace = RegistryReader.GetValue(Of Boolean)(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.AutoReplace), True)
        ' Only a MultiString value is taken. Its entries pair with ReplaceableChars by position; the
        ' registry gives a stored empty entry back as Nothing, which is made empty again.
        If RegistryKeyChecker.amb(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.InvalidCharsReplacements), Microsoft.Win32.RegistryValueKind.MultiString) Then
            InvalidCharReplacements = Array.ConvertAll(CType(SettingsKey.GetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.InvalidCharsReplacements)), String()), Function(s) If(s, String.Empty))
        Else
            ' With no stored list, one empty replacement per ReplaceableChars entry is made, so
            ' ReplaceInvalidChars then simply deletes those characters.
            InvalidCharReplacements = CType(Array.CreateInstance(GetType(String), ReplaceableChars.Length), String())
            For i As Integer = 0 To InvalidCharReplacements.Length - 1
                InvalidCharReplacements(i) = String.Empty
            Next
        End If
        OtherInvalidCharReplacement = RegistryReader.GetValue(Of String)(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.OtherInvalidCharReplacement), String.Empty)
        CommonColumns = RegistryReader.GetValue(Of Integer)(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.CommonComlumns), 0)
        ExplorerColumns = RegistryReader.GetValue(Of Long)(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.ExplorerComlumns), 0L)
        ' Only a positive mask is expanded, since the log of zero is negative infinity. Example:
        ' 13 (binary 1101) gives Floor(Log2 13) = 3, so bits 0 to 3 are tested and indexes 0, 2
        ' and 3 are added.
        If ExplorerColumns > 0 Then
            For i As Integer = 0 To CInt(Math.Floor(Math.Log(ExplorerColumns, 2)))
                If (ExplorerColumns And CLng(Math.Pow(2, i))) <> 0 Then ExplorerColumnIndexes.Add(i)
            Next
        End If
        UseExplorerColumns = RegistryReader.GetValue(Of Boolean)(SettingsKey, [Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.UseExplorerColumns), True)
        ' Both folder lists come from one ShellLogic built for CSIDL_WINDOWS; the unfiltered list
        ' is requested with False.
        With New ShellLogic(MineLor.Interop.Enums.CSIDL.CSIDL_WINDOWS)
            SpecialFolders = .GetAllEnglishDisplayName
            SpecialFoldersUnfiltered = .GetAllDisplayName(False)
        End With
    End Sub

    Public Shared Sub SaveSettings()
        With SettingsKey
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.NameArea), NameArea)
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.ActionIndex), ActionIndex)
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.AutoBackup), AutoBackup)
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.AutoRefresh), AutoRefresh)
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.AutoCorrect), AutoCorrect)
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.AutoRevert), AutoRevert)
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.AutoReplace), AutoReplace)
            ' RegistryKey.SetValue stores a String array as a MultiString, the only kind the
            ' constructor accepts back.
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.InvalidCharsReplacements), InvalidCharReplacements)
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.OtherInvalidCharReplacement), OtherInvalidCharReplacement)
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.CommonComlumns), CommonColumns)
            ' The mask is recomputed from ExplorerColumnIndexes before writing, e.g. {0, 2, 3}
            ' gives 1 + 4 + 8 = 13. Each index must appear once, because a repeated index is added
            ' twice.
            ExplorerColumns = 0
            For Each Column As Integer In ExplorerColumnIndexes : ExplorerColumns += CLng(Math.Pow(2, Column)) : Next
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.ExplorerComlumns), ExplorerColumns)
            .SetValue([Enum].GetName(GetType(FileRenamer.Setting), FileRenamer.Setting.UseExplorerColumns), UseExplorerColumns)
        End With
    End Sub

    Public Shared Function IsInvalidChar(ByVal C As Char) As Boolean
        Return Array.IndexOf(InvalidFileNameChars, C) >= 0
    End Function

    ''' <summary>
    ''' Scans from the last character to the first, so a replacement of any length never shifts
    ''' positions still to be visited, and inserted text is never scanned again. The result is
    ''' written back through ByRef. Example: with InvalidCharReplacements(2) = "-", "a:b" becomes
    ''' "a-b" because ':' sits at position 2 of ReplaceableChars. Valid characters are left alone.
    ''' </summary>
    Public Shared Sub ReplaceInvalidChars(ByRef Str As String)
        For i As Integer = Str.Length - 1 To 0 Step -1
            Dim index1 As Integer = Array.IndexOf(InvalidFileNameChars, Str.Chars(i))
            If index1 >= 0 Then
                Dim index2 As Integer = Array.IndexOf(ReplaceableChars, Str.Chars(i))
                If index2 >= 0 Then
                    Str = Str.Remove(i, 1).Insert(i, InvalidCharReplacements(index2))
                Else
                    Str = Str.Remove(i, 1).Insert(i, OtherInvalidCharReplacement)
                End If
            End If
        Next
    End Sub

End Class
