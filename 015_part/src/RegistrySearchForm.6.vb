' Searches registry keys for DWORD, QWORD and binary values that equal or contain configured
' search data, writes replacement data over each match, and can also rename values or delete keys
' and values. AppState holds shared search and replace settings plus the text and byte matching
' routines; the other code reads those fields, so they must be filled in before a search or edit
' starts. The search routines walk a key and, when AppState.SearchSubKeys is set, each subkey
' recursively, passing every match to WriteValue, which optionally backs the value up, writes the
' replaced data and increments the change counter. EntryTag records one found key, value name or
' value data item so it can be previewed with ToDisplayText, rewritten with Apply or deleted with
' Remove2, optionally through a BackupWriter.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

Partial Friend NotInheritable Class RegistrySearchForm
    Inherits BaseForm
    Implements ISearchView

#Region "Private members"
#End Region

#Region "Enums"
    ''' <summary>
    ''' Chooses which branch EntryTag takes in Remove2, ToDisplayText and Apply: the whole key, the
    ''' value's name, or the value's data.
    ''' </summary>
    Private Enum EditKind As Integer
        Key = 0
        ValueName = 1
        ValueData = 2
    End Enum

    Public Enum SearchScope As Integer
        Keys = 0
        ValueNames = 1
        ValueContents = 2
    End Enum
#End Region

#Region "Registry"

    ''' <summary>
    ''' Settings are Shared, so one set of search and replace options applies to every search and
    ''' edit at once; setting a field affects every later call until it is changed.
    ''' </summary>
    Public NotInheritable Class AppState
        Public Shared SearchSubKeys As Boolean
        Public Shared ScanAllValues As Boolean
        Public Shared MatchAll As Boolean
        Public Shared SearchData As Boolean
        Public Shared IgnoreCase As Boolean
        Public Shared UseStringCompare As Boolean
        Public Shared UseLikePattern As Boolean
        Public Shared UseRegex As Boolean
        Public Shared ExactMatch As Boolean
        Public Shared ShowDetails As Boolean
        Public Shared Highlight As Boolean
        Public Shared SearchDwordValues As Boolean
        Public Shared SearchQwordValues As Boolean
        Public Shared ConfirmChanges As Boolean
        Public Shared SearchScope As RegistrySearchForm.SearchScope
        Public Shared SearchText As String
        ''' <summary>
        ''' Compared against lowercased input when IgnoreCase is set, so it must hold SearchText
        ''' already lowercased or case-insensitive Like and Contains matches will fail.
        ''' </summary>
        Public Shared SearchTextLower As String
        Public Shared BinarySearchPattern As String
        Public Shared DwordSearchValue As UInteger
        Public Shared QwordSearchValue As ULong
        ''' <summary>
        ''' Matched by ContainsSearchBytes and replaced by ReplaceBytes; both read index 0, so a
        ''' search needs at least one byte here.
        ''' </summary>
        Public Shared BinarySearchBytes() As Byte
        Public Shared ReplaceText As String
        Public Shared BinaryReplacePattern As String
        Public Shared DwordReplaceValue As UInteger
        Public Shared QwordReplaceValue As ULong
        Public Shared BinaryReplaceBytes() As Byte
        Public Shared SkipMissing As Boolean
        Public Shared ForceReplace As Boolean
        Public Shared DeleteKeysOnly As Boolean
        Public Shared KeyNameCache() As String = {}
        Public Shared MatchedKeyNames() As String = {}

        ''' <summary>
        ''' Only the first enabled mode is used, in this order: Like pattern, regular expression,
        ''' whole-string compare, then substring search. For example, with both UseLikePattern and
        ''' UseRegex set, the text is matched only as a Like pattern.
        ''' </summary>
        Public Shared Function MatchesSearch(ByRef text As String) As Boolean
            If UseLikePattern Then
                If IgnoreCase Then
                    Return text.ToLower Like SearchTextLower
                End If
                Return text Like SearchText
            End If
            If UseRegex Then
                If IgnoreCase Then
                    Return Regex.IsMatch(text, SearchText, RegexOptions.IgnoreCase)
                End If
                Return Regex.IsMatch(text, SearchText)
            End If
            If UseStringCompare Then
                ' String.Compare with the ignore-case flag returns 0 only when the whole text
                ' equals SearchText, unlike the Contains fallback below.
                Return String.Compare(SearchText, text, IgnoreCase) = 0
            End If
            If IgnoreCase Then
                Return text.ToLower.Contains(SearchTextLower)
            End If
            Return text.Contains(SearchText)
        End Function

        ''' <summary>
        ''' Slides the pattern across data and returns at the first full match. For 5 data bytes and
        ''' a 2-byte pattern, starts 0 through 3 are tried; when data is shorter than the pattern
        ''' the loop never runs and the result is False.
        ''' </summary>
        Public Shared Function ContainsSearchBytes(data() As Byte) As Boolean
            Dim i As Integer
            Dim found As Boolean
            Dim j As Integer
            For i = 0 To data.Length - BinarySearchBytes.Length
                If data(i) = BinarySearchBytes(0) Then
                    found = True
                    ' Comparison of the remaining pattern bytes starts only when the first byte
                    ' matches, and stops at the first mismatch.
                    For j = 1 To BinarySearchBytes.Length - 1
                        If data(i + j) <> BinarySearchBytes(j) Then
                            found = False
                            Exit For
                        End If
                    Next
                    If found Then
                        Return True
                    End If
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' Collects every cached key name that begins with keyName, ignoring case, into
        ''' MatchedKeyNames and reports whether any were found. With an empty cache it returns False
        ''' and leaves MatchedKeyNames as it was.
        ''' </summary>
        Public Shared Function FilterKeyNames(keyName As String) As Boolean
            If KeyNameCache.Length > 0 Then
                Dim matches As New List(Of String)
                Dim i As Integer
                For i = 0 To KeyNameCache.Length - 1
                    If KeyNameCache(i).StartsWith(keyName, StringComparison.CurrentCultureIgnoreCase) Then
                        matches.Add(KeyNameCache(i))
                    End If
                Next
                MatchedKeyNames = matches.ToArray
                If MatchedKeyNames.Length > 0 Then
                    Return True
                End If
                Return False
            End If
            Return False
        End Function

        ''' <summary>
        ''' Keeps the part of text before its last tail.Length characters and runs only that tail
        ''' through ApplyReplace. For "HKCU\Software\Foo" with tail "Foo", length is 17 - 3 = 14, so
        ''' "HKCU\Software\" is kept unchanged. tail must not be longer than text, or Substring
        ''' receives a negative length and throws.
        ''' </summary>
        Public Shared Function ReplaceTrailingText(text As String, tail As String) As String
            Dim length As Integer = text.Length - tail.Length
            Dim head As String = text.Substring(0, length)
            Return head & ApplyReplace(tail)
        End Function

        ''' <summary>
        ''' Uses the same mode order as MatchesSearch, but regex is checked before Like. In Like
        ''' mode the whole text is swapped for ReplaceText, because a Like pattern gives no match
        ''' position to replace at.
        ''' </summary>
        Public Shared Function ApplyReplace(text As String) As String
            If UseRegex Then
                If IgnoreCase Then
                    Return Regex.Replace(text, SearchText, ReplaceText, RegexOptions.IgnoreCase)
                End If
                Return Regex.Replace(text, SearchText, ReplaceText)
            End If
            If UseLikePattern Then
                Return ReplaceText
            End If
            Return ReplaceOccurrences(text, SearchText, ReplaceText, IgnoreCase)
        End Function

        Public Shared Function ApplyBinaryReplace(data() As Byte) As Byte()
            Return ReplaceBytes(data, BinarySearchBytes, BinaryReplaceBytes)
        End Function

        ''' <summary>
        ''' Case-sensitive replacement uses String.Replace; the case-insensitive path scans by hand,
        ''' lowercasing each character before comparing. After each replacement the scan jumps past
        ''' the inserted text so it is never rescanned. For example, "aAa" with find "a" and
        ''' replacement "b" gives "bbb".
        ''' </summary>
        Public Shared Function ReplaceOccurrences(text As String, find As String, replacement As String, Optional caseInsensitive As Boolean = False) As String
            If Not caseInsensitive Then
                Return text.Replace(find, replacement)
            End If
            Dim position As Integer
            Dim length As Integer = find.Length
            position = 0
            Dim lowerFind As String = find.ToLower
            ' The bound is recalculated every pass because each replacement can change text's
            ' length.
            While position <= text.Length - length
                If Char.ToLower(text(position)) = lowerFind(0) Then
                    Dim matched As Boolean = True
                    Dim j As Integer
                    For j = 1 To length - 1
                        If Char.ToLower(text(position + j)) <> lowerFind(j) Then
                            matched = False
                        End If
                    Next
                    If matched Then
                        text = text.Remove(position, length).Insert(position, replacement)
                        position += replacement.Length
                    Else
                        position += 1
                    End If
                Else
                    position += 1
                End If
            End While
            Return text
        End Function

        ''' <summary>
        ''' Works on a List copy of data, so the caller's array is left unchanged. Replacements are
        ''' skipped over like in ReplaceOccurrences: data {1,2,1,2} with find {1,2} and replacement
        ''' {9} gives {9,9}.
        ''' </summary>
        Public Shared Function ReplaceBytes(data() As Byte, find() As Byte, replacement() As Byte) As Byte()
            Dim position As Integer
            Dim bytes As New List(Of Byte)(data)
            Dim length As Integer = find.Length
            position = 0
            While position <= bytes.Count - length
                If bytes(position) = find(0) Then
                    Dim matched As Boolean = True
                    Dim j As Integer
                    For j = 1 To length - 1
                        If bytes(position + j) <> find(j) Then
                            matched = False
                        End If
                    Next
                    If matched Then
                        bytes.RemoveRange(position, length)
                        bytes.InsertRange(position, replacement)
                        position += replacement.Length
                    Else
                        position += 1
                    End If
                Else
                    position += 1
                End If
            End While
            Return bytes.ToArray
        End Function
    End Class

    ''' <summary>
    ''' Holds one search hit: the key path, the value name and kind, the original data object, and
    ''' DataText, a text form of the data used for display and binary previews.
    ''' </summary>
    Private NotInheritable Class EntryTag
        Public KeyPath As String
        Public ValueName As String
        Public NewName As String
        Public DataText As String
        Public Kind As EditKind
        Public ValueKind As RegistryValueKind
        Public ValueObject As Object

        ''' <summary>
        ''' DataText is filled only for string, expand-string, DWORD, QWORD, multi-string and binary
        ''' kinds; any other kind leaves it Nothing.
        ''' </summary>
        Public Sub New(entryKind As EditKind, path As String, Optional name As String = "", Optional regKind As RegistryValueKind = RegistryValueKind.Unknown, Optional data As Object = Nothing)
            Kind = entryKind
            KeyPath = path
            ValueName = name
            ValueObject = data
            ValueKind = regKind
            Select Case regKind
                Case RegistryValueKind.String, RegistryValueKind.ExpandString, RegistryValueKind.DWord, RegistryValueKind.QWord
                    DataText = CStr(data)
                Case RegistryValueKind.MultiString
                    Dim lines = CType(data, String())
                    Dim text As New StringBuilder
                    ' Each line gets a line break appended, so the text ends with a trailing
                    ' newline.
                    For Each line In lines
                        text.AppendLine(line)
                    Next
                    DataText = text.ToString
                Case RegistryValueKind.Binary
                    Dim hex As New StringBuilder
                    For Each item As Byte In CType(data, Byte())
                        ' Bytes become uppercase hex without zero padding, each followed by a
                        ' comma: byte 5 gives "5," and byte 255 gives "FF,". BinarySearchPattern
                        ' must use this same form for ToDisplayText's binary preview to match.
                        hex.Append(item.ToString("x").ToUpper & ",")
                    Next
                    DataText = hex.ToString
            End Select
        End Sub

        ''' <summary>
        ''' Deletes the whole key for a key entry, and also for value entries when
        ''' AppState.DeleteKeysOnly is set; otherwise it deletes only the named value. When a writer
        ''' is given, the key or value is backed up first, before anything is deleted.
        ''' </summary>
        Public Function Remove2(Optional writer As BackupWriter = Nothing) As Boolean
            Dim success As Boolean
            Select Case Kind
                Case EditKind.Key
                    If writer IsNot Nothing Then
                        writer.BackupKey(KeyPath)
                    End If
                    Try
                        InputValidator.DeleteKey(KeyPath)
                        success = True
                    Catch
                        success = False
                    End Try
                Case EditKind.ValueName, EditKind.ValueData
                    If AppState.DeleteKeysOnly Then
                        If writer IsNot Nothing Then
                            writer.BackupKey(KeyPath)
                        End If
                        Try
                            InputValidator.DeleteKey(KeyPath)
                            success = True
                        Catch
                            success = False
                        End Try
                    Else
                        If writer IsNot Nothing Then
                            writer.BackupValue(KeyPath, ValueName, True)
                        End If
                        ' This call has no Try, so an exception from it reaches the caller; True
                        ' is returned only after it completes.
                        InputValidator.DeleteValues(KeyPath, New String() {ValueName})
                        Return True
                    End If
            End Select
            Return success
        End Function

        ''' <summary>
        ''' Builds a preview of the result Apply would produce, without touching the registry. DWORD
        ''' and QWORD show the configured replacement number, and binary data is previewed by string
        ''' replacement on the hex text. Kinds not listed give "".
        ''' </summary>
        Public Function ToDisplayText() As String
            Select Case Kind
                Case EditKind.Key
                    Return AppState.ReplaceTrailingText(KeyPath, NewName)
                Case EditKind.ValueName
                    Return AppState.ApplyReplace(ValueName)
                Case EditKind.ValueData
                    Select Case ValueKind
                        Case RegistryValueKind.String, RegistryValueKind.ExpandString
                            Return AppState.ApplyReplace(DataText)
                        Case RegistryValueKind.MultiString
                            Dim lines = CType(ValueObject, String())
                            Dim text As New StringBuilder
                            Dim i As Integer
                            For i = 0 To lines.Length - 1
                                text.AppendLine(AppState.ApplyReplace(lines(i)))
                            Next
                            Return text.ToString
                        Case RegistryValueKind.DWord
                            Return CStr(AppState.DwordReplaceValue)
                        Case RegistryValueKind.QWord
                            Return CStr(AppState.QwordReplaceValue)
                        Case RegistryValueKind.Binary
                            Return DataText.Replace(AppState.BinarySearchPattern, AppState.BinaryReplacePattern)
                    End Select
            End Select
            Return ""
        End Function

        ''' <summary>
        ''' Backs up first when a writer is given, then writes the replaced name or data. Returns
        ''' True only when the write call did not throw; exceptions are caught and give False.
        ''' </summary>
        Public Function Apply(Optional writer As BackupWriter = Nothing) As Boolean
            Dim success As Boolean
            Select Case Kind
                Case EditKind.Key
                    If writer IsNot Nothing Then
                        writer.BackupKey(KeyPath)
                        ' Records the key path as it will be after replacement, prefixed with "-".
                        writer.WriteLine("-" & AppState.ReplaceTrailingText(KeyPath, NewName))
                    End If
                    Try
                        InputValidator.RegistryReplaceKey(KeyPath, AppState.ApplyReplace(NewName), AppState.SkipMissing)
                        success = True
                    Catch : End Try
                Case EditKind.ValueName
                    If writer IsNot Nothing Then
                        writer.BackupValue(KeyPath, ValueName, True)
                    End If
                    Try
                        InputValidator.RenameValue(KeyPath, ValueName, AppState.ApplyReplace(ValueName), AppState.ForceReplace)
                        success = True
                    Catch : End Try
                Case EditKind.ValueData
                    If writer IsNot Nothing Then
                        writer.BackupValue(KeyPath, ValueName, True)
                    End If
                    Select Case ValueKind
                        Case RegistryValueKind.String, RegistryValueKind.ExpandString
                            Try
                                Registry.SetValue(KeyPath, ValueName, AppState.ApplyReplace(CStr(ValueObject)), ValueKind)
                                success = True
                            Catch : End Try
                        Case RegistryValueKind.MultiString
                            Dim lines = CType(ValueObject, String())
                            Dim i As Integer
                            For i = 0 To lines.Length - 1
                                ' Replaced lines are written back into ValueObject's own array, so
                                ' after Apply the entry holds the new lines and a later
                                ' ToDisplayText would replace them a second time.
                                lines(i) = AppState.ApplyReplace(lines(i))
                            Next
                            Try
                                Registry.SetValue(KeyPath, ValueName, lines, ValueKind)
                                success = True
                            Catch : End Try
                        Case RegistryValueKind.Binary
                            Dim bin() As Byte = AppState.ApplyBinaryReplace(CType(ValueObject, Byte()))
                            Try
                                InputValidator.ReplaceBinaryValue(KeyPath, ValueName, bin, ValueKind)
                                success = True
                            Catch : End Try
                        Case RegistryValueKind.DWord
                            ' DWORD and QWORD data are not searched and replaced here; the
                            ' configured replacement number becomes the new value, converted to
                            ' bytes by Helpers.GetBinary.
                            Dim bin() As Byte = Helpers.GetBinary(AppState.DwordReplaceValue)
                            Try
                                InputValidator.ReplaceBinaryValue(KeyPath, ValueName, bin, ValueKind)
                                success = True
                            Catch : End Try
                        Case RegistryValueKind.QWord
                            Dim bin() As Byte = Helpers.GetBinary(AppState.QwordReplaceValue)
                            Try
                                InputValidator.ReplaceBinaryValue(KeyPath, ValueName, bin, ValueKind)
                                success = True
                            Catch : End Try
                    End Select
            End Select
            Return success
        End Function
    End Class

    ''' <summary>
    ''' Sorts list items by the text of their second column in descending order by swapping the
    ''' results 1 and -1; any other comparison result is treated as equal.
    ''' </summary>
    Private NotInheritable Class EntryComparer
        Implements IComparer(Of ListViewItem)

        Public Function Compare(x As ListViewItem, y As ListViewItem) As Integer Implements IComparer(Of ListViewItem).Compare
            Select Case String.Compare(x.SubItems(1).Text, y.SubItems(1).Text)
                Case 0
                    Return 0
                Case 1
                    Return -1
                Case -1
                    Return 1
            End Select
            Return 0
        End Function
    End Class
#End Region

#Region "Searching"
    ''' <summary>
    ''' Writes the DWORD or QWORD replacement number over every value whose number equals the
    ''' configured search number. The searchSubkeys argument only enables skipping keys listed in
    ''' MatchedKeyNames; whether recursion happens depends on AppState.SearchSubKeys, and the same
    ''' argument is passed to every subkey.
    ''' </summary>
    Private Sub FindNumericValues(key As RegistryKey, searchSubkeys As Boolean)
        If searchSubkeys AndAlso Helpers.Contains(AppState.MatchedKeyNames, key.Name) Then Return

        Dim kind As RegistryValueKind
        Dim dwordValue As UInteger
        Dim qwordValue As ULong
        For Each value In key.GetValueNames
            kind = key.GetValueKind(value)
            If AppState.SearchDwordValues AndAlso kind = RegistryValueKind.DWord Then
                ' The signed registry data is converted through Helpers before being compared with
                ' the unsigned search value.
                dwordValue = Helpers.GetDwordValue(CInt(key.GetValue(value)))
                If dwordValue = AppState.DwordSearchValue Then
                    WriteValue(key.Name, value, dwordValue, kind)
                End If
            ElseIf AppState.SearchQwordValues AndAlso kind = RegistryValueKind.QWord Then
                qwordValue = Helpers.GetQwordValue(CLng(key.GetValue(value)))
                If qwordValue = AppState.QwordSearchValue Then
                    WriteValue(key.Name, value, qwordValue, kind)
                End If
            End If
        Next
        If AppState.SearchSubKeys Then
            For Each mKey In key.GetSubKeyNames
                Try
                    ' A subkey that cannot be opened throws, and the empty Catch skips it so the
                    ' rest of the walk continues.
                    Using subKey = key.OpenSubKey(mKey)
                        FindNumericValues(subKey, searchSubkeys)
                    End Using
                Catch : End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' FilterKeyNames runs once on the root key name; its result fills MatchedKeyNames and decides
    ''' whether those names are skipped during the whole walk.
    ''' </summary>
    Private Sub SearchKey(key As RegistryKey)
        FindBinaryValues(key, AppState.FilterKeyNames(key.Name))
    End Sub

    ''' <summary>
    ''' Same walk as FindNumericValues, but for binary values only, using ContainsSearchBytes; each
    ''' match is rewritten through WriteValue with its bytes replaced.
    ''' </summary>
    Private Sub FindBinaryValues(key As RegistryKey, searchSubkeys As Boolean)
        If searchSubkeys AndAlso Helpers.Contains(AppState.MatchedKeyNames, key.Name) Then Return

        Dim kind As RegistryValueKind
        Dim valueSeq() As Byte
        For Each value In key.GetValueNames
            kind = key.GetValueKind(value)
            If kind = RegistryValueKind.Binary Then
                valueSeq = CType(key.GetValue(value), Byte())
                If AppState.ContainsSearchBytes(valueSeq) Then
                    WriteValue(key.Name, value, valueSeq, kind)
                End If
            End If
        Next
        If AppState.SearchSubKeys Then
            For Each mKey In key.GetSubKeyNames
                Try
                    Using subKey = key.OpenSubKey(mKey)
                        FindBinaryValues(subKey, searchSubkeys)
                    End Using
                Catch : End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Calls RegistryReplaceKey with the path and the replaced value text, then increments the
    ''' shared change counter shown in FoundListView. The "-" line is logged only after a successful
    ''' call, and no backup is taken beforehand.
    ''' </summary>
    Private Function RemoveValue(path As String, value As String) As Boolean
        Try
            InputValidator.RegistryReplaceKey(path, AppState.ApplyReplace(value), AppState.SkipMissing)
            _changeCount += 1UI
            FoundListView.Text = CStr(_changeCount)
            If _backupEnabled Then
                _changeLog.WriteLine("-" & AppState.ReplaceTrailingText(path, value))
            End If
            Return True
        Catch : End Try
        Return False
    End Function

    ''' <summary>
    ''' Backs up the value before renaming it to its replaced name; the counter changes only when
    ''' the rename does not throw.
    ''' </summary>
    Private Function RenameValue(path As String, value As String) As Boolean
        If _backupEnabled Then
            _changeLog.BackupValue(path, value, True)
        End If
        Try
            InputValidator.RenameValue(path, value, AppState.ApplyReplace(value), AppState.ForceReplace)
            _changeCount += 1UI
            FoundListView.Text = CStr(_changeCount)
            Return True
        Catch : End Try
        Return False
    End Function

    ''' <summary>
    ''' Takes the backup before any write, even when the write then fails. Multi-string data is
    ''' replaced in the caller's array. Returns True and increments the counter only when the write
    ''' for the value's kind did not throw; kinds not listed write nothing and return False.
    ''' </summary>
    Private Function WriteValue(path As String, value As String, data As Object, kind As RegistryValueKind) As Boolean
        If _backupEnabled Then
            _changeLog.BackupValue(path, value, True)
        End If

        Dim success As Boolean
        Select Case kind
            Case RegistryValueKind.String, RegistryValueKind.ExpandString
                Try
                    Registry.SetValue(path, value, AppState.ApplyReplace(CStr(data)), kind)
                    success = True
                Catch : End Try
            Case RegistryValueKind.MultiString
                Dim data2 = CType(data, String())
                Dim i As Int32
                For i = 0 To data2.Length - 1
                    data2(i) = AppState.ApplyReplace(data2(i))
                Next
                Try
                    Registry.SetValue(path, value, data2, kind)
                    success = True
                Catch : End Try
            Case RegistryValueKind.Binary
                Dim bin() As Byte = AppState.ApplyBinaryReplace(CType(data, Byte()))
                Try
                    InputValidator.ReplaceBinaryValue(path, value, bin, kind)
                    success = True
                Catch : End Try
            Case RegistryValueKind.DWord
                Dim bin() As Byte = Helpers.GetBinary(AppState.DwordReplaceValue)
                Try
                    InputValidator.ReplaceBinaryValue(path, value, bin, kind)
                    success = True
                Catch : End Try
            Case RegistryValueKind.QWord
                Dim bin() As Byte = Helpers.GetBinary(AppState.QwordReplaceValue)
                Try
                    InputValidator.ReplaceBinaryValue(path, value, bin, kind)
                    success = True
                Catch : End Try
        End Select
        If success Then
            _changeCount += 1UI
            FoundListView.Text = CStr(_changeCount)
            Return True
        End If
        Return False
    End Function
#End Region

#Region "Activation"
    ''' <summary>
    ''' Links the result list to the other controls through Helpers when the view becomes active.
    ''' </summary>
    Private Sub ActivateView(args As FormArgs) Implements ISearchView.ActivateView
        Helpers.LinkListViews(FoundListView, MaxResultsUpDown)
        Helpers.LinkListViews(FoundListView, ChangedListView)
        Helpers.LinkControls(ReplaceButton, New Control() {ChangedListView, DetailsPanel})
    End Sub

    Private Sub UnloadView(args As FormArgs) Implements ISearchView.UnloadView

    End Sub

    ''' <summary>
    ''' Returns the fixed key that identifies this view through ISearchView.
    ''' </summary>
    Private Function ID() As String Implements ISearchView.Identifier
        Return "MiscTools.RegistrySearchReplace"
    End Function
#End Region

End Class
