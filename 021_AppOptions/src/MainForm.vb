' Implements registry search-and-replace for a form that is visited through a menu. The nested
' SearchEngine keeps every search and replace setting in shared fields and supplies the matching
' and replacement routines for text, multi-string lines, byte data and numbers. ItemTag records
' one found key or value. Its Apply, Describe and Revert methods read those shared settings at
' call time to rename, write, preview or delete that entry. WriteValue performs the same per-kind
' write directly and counts the writes that succeed. When a log writer is in use, each key or
' value is backed up before it changes, so SearchEngine must be filled in before any of these
' methods run.
Partial Friend NotInheritable Class RegistrySearchForm
    Inherits BaseForm
    Implements IMenuVisitor

    ''' <summary>
    ''' Backup sink used by WriteValue only while _logEnabled is True; the backup call comes before
    ''' the registry is touched, so it records the old value.
    ''' </summary>
    Private BackupLog As LogWriter
    Private _logEnabled As Boolean
    ''' <summary>
    ''' Number of writes WriteValue completed without an exception; it is mirrored as text into
    ''' SilentCountLabel after each success.
    ''' </summary>
    Private _changeCount As UInteger

    ''' <summary>
    ''' Applies the current replacement to one value according to its registry kind and returns True
    ''' only when the write did not throw; every write exception is swallowed, so a failure just
    ''' returns False and leaves the counter unchanged.
    ''' </summary>
    Private Function WriteValue(ByVal keyPath As String, ByVal valueName As String, ByVal data As Object, ByVal kind As Microsoft.Win32.RegistryValueKind) As Boolean
        If _logEnabled Then
            BackupLog.BackupValue(keyPath, valueName, True)
        End If
        Dim written As Boolean
        Dim result As Boolean

        ' A kind not listed here, such as Unknown or None, writes nothing and the method returns
        ' False.
        Select Case kind
            Case Microsoft.Win32.RegistryValueKind.ExpandString, Microsoft.Win32.RegistryValueKind.String
                Try
                    ' The same kind is passed back, so an ExpandString value stays expandable
                    ' after its text is replaced.
                    Microsoft.Win32.Registry.SetValue(keyPath, valueName, SearchEngine.ReplaceMatches(CStr(data)), kind)
                    written = True
                Catch
                End Try
            Case Microsoft.Win32.RegistryValueKind.MultiString
                ' DirectCast does not copy the array, so the caller's array ends up holding the
                ' replaced lines even if the write below fails.
                Dim lines() As String = DirectCast(data, String())
                For index As Integer = 0 To lines.Length - 1
                    lines(index) = SearchEngine.ReplaceMatches(lines(index))
                Next
                Try
                    Microsoft.Win32.Registry.SetValue(keyPath, valueName, lines, kind)
                    written = True
                Catch
                End Try
            Case Microsoft.Win32.RegistryValueKind.Binary
                ' Every occurrence of FindBinary is swapped for ReplaceBinary, so the stored value
                ' can grow or shrink.
                Dim binaryData() As Byte = SearchEngine.ReplaceBinaryData(DirectCast(data, Byte()))
                Try
                    RegistryHelper.SetRawValue(keyPath, valueName, binaryData, kind)
                    written = True
                Catch
                End Try
            Case Microsoft.Win32.RegistryValueKind.DWord
                ' The existing number is not searched: the whole DWord is overwritten with
                ' ReplaceDword, turned into four bytes in the machine's byte order (1 becomes 01
                ' 00 00 00 on a little-endian machine).
                Dim dwordData() As Byte = BitConverter.GetBytes(SearchEngine.ReplaceDword)
                Try
                    RegistryHelper.SetRawValue(keyPath, valueName, dwordData, kind)
                    written = True
                Catch
                End Try
            Case Microsoft.Win32.RegistryValueKind.QWord
                ' As with DWord, the whole QWord is replaced by ReplaceQword as eight bytes,
                ' whatever it held before.
                Dim qwordData() As Byte = BitConverter.GetBytes(SearchEngine.ReplaceQword)
                Try
                    RegistryHelper.SetRawValue(keyPath, valueName, qwordData, kind)
                    written = True
                Catch
                End Try
        End Select

        If written Then
            _changeCount += 1UI
            SilentCountLabel.Text = CStr(_changeCount)
            Return True
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returneaza un string ce identifica in mod unic un formular
    ''' </summary>
    ''' <returns>numele formularului</returns>
    Private Function GetFormName() As String Implements IMenuVisitor.GetName
        Return "RegistrySearchReplace.MainForm"
    End Function


#Region "EventHandler"
    ''' <summary>
    ''' Runs when the menu visits this form; it links the main list view with the second and third
    ''' ones and the search count caption with the replace and delete captions through
    ''' ControlHelper.Link.
    ''' </summary>
    Private Sub OnFormLoaded(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
        ControlHelper.Link(MainListView, SecondListView)
        ControlHelper.Link(MainListView, ThirdListView)
        ControlHelper.Link(SearchCountCaptionLabel, New Control() {ReplaceCountCaptionLabel, DeleteCountCaptionLabel})
    End Sub

    ''' <summary>
    ''' Leaving the form does nothing.
    ''' </summary>
    Private Overloads Sub OnFormClosed(ByVal e As ConfigNode) Implements IMenuVisitor.Leave

    End Sub
#End Region

    ''' <summary>
    ''' One search hit, holding the key path, the value name, the kind and raw data needed to apply,
    ''' preview or revert a change, plus DataText, a display form of the data built once in the
    ''' constructor.
    ''' </summary>
    Private NotInheritable Class ItemTag

        Public KeyPath As String
        Public ValueName As String
        ''' <summary>
        ''' Not set by the constructor; Describe and Apply treat it as the final segment of KeyPath
        ''' that the replacement works on for key entries.
        ''' </summary>
        Public NewName As String
        Public DataText As String
        Public Action As ChangeKind
        Public ValueKind As Microsoft.Win32.RegistryValueKind
        Public Value As Object

        ''' <summary>
        ''' A key entry passes only act and path, so kind stays Unknown, no branch below runs and
        ''' DataText stays Nothing.
        ''' </summary>
        Public Sub New(ByVal act As ChangeKind, ByVal path As String, Optional ByVal name As String = "", Optional ByVal kind As Microsoft.Win32.RegistryValueKind = Microsoft.Win32.RegistryValueKind.Unknown, Optional ByVal data As Object = Nothing)
            Action = act
            KeyPath = path
            ValueName = name
            Value = data
            ValueKind = kind
            Select Case kind
                Case Microsoft.Win32.RegistryValueKind.ExpandString, Microsoft.Win32.RegistryValueKind.String, Microsoft.Win32.RegistryValueKind.DWord, Microsoft.Win32.RegistryValueKind.QWord
                    ' Numbers become decimal text, so a DWord of 255 shows as "255".
                    DataText = CStr(data)
                Case Microsoft.Win32.RegistryValueKind.MultiString
                    Dim lines() As String = DirectCast(data, String())
                    Dim builder As New System.Text.StringBuilder()
                    ' Each line is followed by a line break, so {"a","b"} gives "a", break, "b",
                    ' break.
                    For Each line As String In lines
                        builder.AppendLine(line)
                    Next
                    DataText = builder.ToString()
                Case Microsoft.Win32.RegistryValueKind.Binary
                    Dim hexBuilder As New System.Text.StringBuilder()
                    For Each item As Byte In DirectCast(data, Byte())
                        ' Bytes are written as unpadded upper-case hex with a trailing comma, so
                        ' {&H5, &HFF} becomes "5,FF,".
                        hexBuilder.Append(item.ToString("x").ToUpper() + ",")
                    Next
                    DataText = hexBuilder.ToString()
            End Select
        End Sub

        ''' <summary>
        ''' Deletes the entry this tag describes, backing it up first when a logger is given; only
        ''' the key-deletion calls are guarded and report False on failure.
        ''' </summary>
        Public Function Revert(Optional ByVal logger As LogWriter = Nothing) As Boolean
            Select Case Action
                Case ChangeKind.DeleteKey
                    If logger IsNot Nothing Then logger.BackupKey(KeyPath)
                    Try
                        RegistryHelper.DeleteKey(KeyPath)
                        Return True
                    Catch
                        Return False
                    End Try
                Case ChangeKind.DeleteValue, ChangeKind.SetValue
                    ' The shared DeleteWholeKey switch widens a value entry's deletion to its
                    ' whole key.
                    If SearchEngine.DeleteWholeKey Then
                        If logger IsNot Nothing Then logger.BackupKey(KeyPath)
                        Try
                            RegistryHelper.DeleteKey(KeyPath)
                            Return True
                        Catch
                            Return False
                        End Try
                    Else
                        If logger IsNot Nothing Then logger.BackupValue(KeyPath, ValueName, True)
                        ' Unlike the key branches, this call has no Try, so an exception from
                        ' DeleteValues reaches the caller instead of becoming False.
                        RegistryHelper.DeleteValues(KeyPath, New String() {ValueName})
                        Return True
                    End If
            End Select
        End Function

        ''' <summary>
        ''' Builds the text Apply would produce for this entry without touching the registry; any
        ''' case not handled below returns an empty string.
        ''' </summary>
        Public Function Describe() As String
            Select Case Action
                Case ChangeKind.DeleteKey
                    ' Only the trailing NewName part is replaced: with KeyPath "HKCU\Soft\Old",
                    ' NewName "Old" and a plain search of "Old" for "New", the result is
                    ' "HKCU\Soft\New".
                    Return SearchEngine.ReplaceTail(KeyPath, NewName)
                Case ChangeKind.DeleteValue
                    Return SearchEngine.ReplaceMatches(ValueName)
                Case ChangeKind.SetValue
                    Select Case ValueKind
                        Case Microsoft.Win32.RegistryValueKind.ExpandString, Microsoft.Win32.RegistryValueKind.String
                            Return SearchEngine.ReplaceMatches(DataText)
                        Case Microsoft.Win32.RegistryValueKind.MultiString
                            ' The raw Value array is used instead of DataText so that each line is
                            ' replaced separately, as Apply does.
                            Dim lines() As String = DirectCast(Value, String())
                            Dim builder As New System.Text.StringBuilder()
                            For index As Integer = 0 To lines.Length - 1
                                builder.AppendLine(SearchEngine.ReplaceMatches(lines(index)))
                            Next
                            Return builder.ToString()
                        Case Microsoft.Win32.RegistryValueKind.DWord
                            Return CStr(SearchEngine.ReplaceDword)
                        Case Microsoft.Win32.RegistryValueKind.QWord
                            Return CStr(SearchEngine.ReplaceQword)
                        Case Microsoft.Win32.RegistryValueKind.Binary
                            ' The binary preview is a plain text replace of FindText with
                            ' ReplaceWith on the hex text in DataText; it does not use the byte
                            ' routine that Apply calls.
                            Return DataText.Replace(SearchEngine.FindText, SearchEngine.ReplaceWith)
                    End Select
            End Select
            Return ""
        End Function

        ''' <summary>
        ''' Performs the change for this entry: DeleteKey renames the key, DeleteValue renames the
        ''' value, and SetValue writes the replaced data. It returns True on success; when the
        ''' operation throws, control falls to the end and the function returns False.
        ''' </summary>
        Public Function Apply(Optional ByVal logger As LogWriter = Nothing) As Boolean
            Select Case Action
                Case ChangeKind.DeleteKey
                    If logger IsNot Nothing Then
                        logger.BackupKey(KeyPath)
                        ' Besides the key backup, the log receives a line made of "-" and the key
                        ' path after replacement.
                        logger.WriteLine("-" & SearchEngine.ReplaceTail(KeyPath, NewName))
                    End If
                    Try
                        ' The CreateMissingKeys flag is passed straight through to the rename
                        ' call.
                        RegistryHelper.RenameKeyPathOverwrite(KeyPath, SearchEngine.ReplaceMatches(NewName), SearchEngine.CreateMissingKeys)
                        Return True
                    Catch
                    End Try
                Case ChangeKind.DeleteValue
                    If logger IsNot Nothing Then logger.BackupValue(KeyPath, ValueName, True)
                    Try
                        RegistryHelper.RenameValueOverwrite(KeyPath, ValueName, SearchEngine.ReplaceMatches(ValueName), SearchEngine.CreateMissingValues)
                        Return True
                    Catch

                    End Try
                Case ChangeKind.SetValue
                    ' The backup is taken before the kind is checked, so it also happens for kinds
                    ' that write nothing.
                    If logger IsNot Nothing Then logger.BackupValue(KeyPath, ValueName, True)
                    Select Case ValueKind
                        Case Microsoft.Win32.RegistryValueKind.ExpandString, Microsoft.Win32.RegistryValueKind.String
                            Try
                                Microsoft.Win32.Registry.SetValue(KeyPath, ValueName, SearchEngine.ReplaceMatches(CStr(Value)), ValueKind)
                                Return True
                            Catch
                            End Try
                        Case Microsoft.Win32.RegistryValueKind.MultiString
                            ' The tag's own Value array is modified in place, so after Apply a
                            ' later Describe or Apply works on text that has already been
                            ' replaced.
                            Dim lines() As String = DirectCast(Value, String())
                            For index As Integer = 0 To lines.Length - 1
                                lines(index) = SearchEngine.ReplaceMatches(lines(index))
                            Next
                            Try
                                Microsoft.Win32.Registry.SetValue(KeyPath, ValueName, lines, ValueKind)
                                Return True
                            Catch

                            End Try
                        Case Microsoft.Win32.RegistryValueKind.Binary
                            Dim binaryData() As Byte = SearchEngine.ReplaceBinaryData(DirectCast(Value, Byte()))
                            Try
                                RegistryHelper.SetRawValue(KeyPath, ValueName, binaryData, ValueKind)
                                Return True
                            Catch

                            End Try
                        Case Microsoft.Win32.RegistryValueKind.DWord
                            ' Like WriteValue, the old number is discarded and ReplaceDword is
                            ' written as raw bytes.
                            Dim dwordData() As Byte = BitConverter.GetBytes(SearchEngine.ReplaceDword)
                            Try
                                RegistryHelper.SetRawValue(KeyPath, ValueName, dwordData, ValueKind)
                                Return True
                            Catch

                            End Try
                        Case Microsoft.Win32.RegistryValueKind.QWord
                            Dim qwordData() As Byte = BitConverter.GetBytes(SearchEngine.ReplaceQword)
                            Try
                                RegistryHelper.SetRawValue(KeyPath, ValueName, qwordData, ValueKind)
                                Return True
                            Catch

                            End Try
                    End Select
            End Select
        End Function
    End Class
    ''' <summary>
    ''' Every member is Shared, so the form's code and each ItemTag all read one search
    ''' configuration for the whole process, and the last assignment to a field applies to every
    ''' later call.
    ''' </summary>
    Public NotInheritable Class SearchEngine
        Public Shared IncludeKeys As Boolean
        Public Shared IncludeValueNames As Boolean
        Public Shared SearchKeys As Boolean
        Public Shared SearchValueNames As Boolean
        Public Shared IgnoreCase As Boolean
        Public Shared ExactMatch As Boolean
        Public Shared UseLikePattern As Boolean
        Public Shared UseRegex As Boolean
        Public Shared SearchData As Boolean
        Public Shared ReplaceInKeys As Boolean
        Public Shared ReplaceInValueNames As Boolean
        Public Shared ReplaceInData As Boolean
        Public Shared Recursive As Boolean
        Public Shared SkipErrors As Boolean
        Public Shared Mode As SearchMode
        Public Shared SearchPattern As String
        ''' <summary>
        ''' Compared with lower-cased text in the Like and substring modes, so case-insensitive
        ''' matching depends on this holding SearchPattern in lower case.
        ''' </summary>
        Public Shared LowerSearchPattern As String
        Public Shared FindText As String
        Public Shared FindDword As UInteger
        Public Shared FindQword As ULong
        Public Shared FindBinary() As Byte
        Public Shared ReplacePattern As String
        Public Shared ReplaceWith As String
        Public Shared ReplaceDword As UInteger
        Public Shared ReplaceQword As ULong
        Public Shared ReplaceBinary() As Byte
        Public Shared CreateMissingKeys As Boolean
        Public Shared CreateMissingValues As Boolean
        Public Shared DeleteWholeKey As Boolean


        ''' <summary>
        ''' FilterNames reads AllNames and stores its matches in MatchedNames; both start empty so
        ''' Length checks never meet Nothing.
        ''' </summary>
        Public Shared AllNames() As String = {}
        Public Shared MatchedNames() As String = {}

        ''' <summary>
        ''' Picks one mode by priority: a Like pattern first, then a regular expression, then a
        ''' whole-text comparison, and otherwise a substring test; text is not changed even though
        ''' it is passed ByRef.
        ''' </summary>
        Public Shared Function MatchesText(ByRef text As String) As Boolean
            If UseLikePattern Then
                If IgnoreCase Then
                    Return text.ToLower() Like LowerSearchPattern
                Else
                    Return text Like SearchPattern
                End If
            ElseIf UseRegex Then
                If IgnoreCase Then
                    Return System.Text.RegularExpressions.Regex.IsMatch(text, SearchPattern, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Else
                    Return System.Text.RegularExpressions.Regex.IsMatch(text, SearchPattern)
                End If
            ElseIf ExactMatch Then
                ' String.Compare with the IgnoreCase flag, so "abc" equals "ABC" only when
                ' IgnoreCase is True.
                Return String.Compare(SearchPattern, text, IgnoreCase) = 0
            Else
                If IgnoreCase Then
                    Return text.ToLower().Contains(LowerSearchPattern)
                Else
                    Return text.Contains(SearchPattern)
                End If
            End If
        End Function

        ''' <summary>
        ''' Tries every start position where FindBinary still fits: data of 5 bytes and a pattern of
        ''' 2 gives starts 0 to 3. When the pattern is longer than data the loop does not run and
        ''' the result is False.
        ''' </summary>
        Public Shared Function ContainsBytes(ByVal data() As Byte) As Boolean
            For start As Integer = 0 To data.Length - FindBinary.Length
                If data(start) = FindBinary(0) Then
                    Dim found As Boolean = True
                    For offset As Integer = 1 To FindBinary.Length - 1
                        If data(start + offset) <> FindBinary(offset) Then
                            found = False
                            Exit For
                        End If
                    Next
                    If found Then Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' Keeps the names that start with prefix, ignoring case under the current culture. An
        ''' empty AllNames returns False and leaves MatchedNames as it was, while no matches sets
        ''' MatchedNames to an empty array.
        ''' </summary>
        Public Shared Function FilterNames(ByVal prefix As String) As Boolean
            If AllNames.Length > 0 Then
                Dim matches As New System.Collections.Generic.List(Of String)()
                For index As Integer = 0 To AllNames.Length - 1
                    If AllNames(index).StartsWith(prefix, StringComparison.CurrentCultureIgnoreCase) Then
                        matches.Add(AllNames(index))
                    End If
                Next
                MatchedNames = matches.ToArray()
                If MatchedNames.Length > 0 Then Return True
                Return False
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Treats tail as the end of path: the head before it is kept and only the tail is passed
        ''' through ReplaceMatches, so tail must be no longer than path.
        ''' </summary>
        Public Shared Function ReplaceTail(ByVal path As String, ByVal tail As String) As String
            Dim headLength As Integer = path.Length - tail.Length
            Dim head As String = path.Substring(0, headLength)
            Return head & ReplaceMatches(tail)
        End Function

        Public Shared Function ReplaceMatches(ByVal text As String) As String
            ' The regex mode is checked first here, and ReplacePattern may use regex group
            ' references such as $1.
            If UseRegex Then
                If IgnoreCase Then
                    Return System.Text.RegularExpressions.Regex.Replace(text, SearchPattern, ReplacePattern, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Else
                    Return System.Text.RegularExpressions.Regex.Replace(text, SearchPattern, ReplacePattern)
                End If
            ElseIf UseLikePattern Then
                ' A Like pattern cannot locate the match inside the text, so the whole text is
                ' replaced: with "*foo*" and "abfoo" the result is just ReplacePattern.
                Return ReplacePattern
            Else
                ' ExactMatch is not consulted here; both exact and substring modes replace every
                ' occurrence inside the text.
                Return ReplaceText(text, SearchPattern, ReplacePattern, IgnoreCase)
            End If
        End Function

        Public Shared Function ReplaceBinaryData(ByVal data() As Byte) As Byte()
            Return ReplaceBytes(data, FindBinary, ReplaceBinary)
        End Function

        ''' <summary>
        ''' A case-sensitive call uses String.Replace. Otherwise it scans by hand and skips past
        ''' each inserted replacement so it is not rescanned: finding "a" in "Ab" and replacing it
        ''' with "aa" gives "aab" and stops, and the matched text's original case is lost.
        ''' </summary>
        Public Shared Function ReplaceText(ByVal source As String, ByVal find As String, ByVal replacement As String, Optional ByVal caseInsensitive As Boolean = False) As String
            If Not caseInsensitive Then Return source.Replace(find, replacement)
            Dim position As Integer
            Dim findLength As Integer = find.Length
            position = 0
            Dim lowerFind As String = find.ToLower()
            While position <= source.Length - findLength
                If Char.ToLower(source(position)) = lowerFind(0) Then
                    Dim found As Boolean = True
                    For offset As Integer = 1 To findLength - 1
                        ' There is no early exit; every remaining offset is checked even after a
                        ' mismatch.
                        If Char.ToLower(source(position + offset)) <> lowerFind(offset) Then found = False
                    Next

                    If found Then
                        source = source.Remove(position, findLength).Insert(position, replacement)
                        position += replacement.Length
                    Else
                        position += 1
                    End If
                Else
                    position += 1
                End If
            End While
            Return source
        End Function

        ''' <summary>
        ''' Works on a List copy, so the caller's array is never changed. Each replacement is
        ''' skipped over as in ReplaceText: {1,2,3} with find {2} and replacement {9,9} gives
        ''' {1,9,9,3}.
        ''' </summary>
        Public Shared Function ReplaceBytes(ByVal data() As Byte, ByVal find() As Byte, ByVal replacement() As Byte) As Byte()
            Dim position As Integer
            Dim buffer As New System.Collections.Generic.List(Of Byte)(data)
            Dim findLength As Integer = find.Length
            position = 0
            While position <= buffer.Count - findLength
                If buffer(position) = find(0) Then
                    Dim found As Boolean = True
                    For offset As Integer = 1 To findLength - 1
                        If buffer(position + offset) <> find(offset) Then found = False
                    Next
                    If found Then
                        buffer.RemoveRange(position, findLength)
                        buffer.InsertRange(position, replacement)
                        position += replacement.Length
                    Else
                        position += 1
                    End If
                Else
                    position += 1
                End If
            End While
            Return buffer.ToArray()
        End Function
    End Class
    ''' <summary>
    ''' Sorts list items in descending order of the text in their second column by reversing the
    ''' sign of String.Compare.
    ''' </summary>
    Private NotInheritable Class ItemComparer
        Implements System.Collections.Generic.IComparer(Of ListViewItem)

        Public Function Compare(ByVal first As ListViewItem, ByVal second As ListViewItem) As Integer Implements System.Collections.Generic.IComparer(Of ListViewItem).Compare
            Select Case String.Compare(first.SubItems(1).Text, second.SubItems(1).Text)
                Case 0
                    Return 0
                Case 1
                    Return -1
                Case -1
                    Return 1
            End Select
        End Function
    End Class
End Class

''' <summary>
''' In the shown code DeleteKey leads Apply to rename a key and Revert to delete it, DeleteValue
''' leads to renaming a value, and SetValue to rewriting its data.
''' </summary>
Friend Enum ChangeKind As Integer
    DeleteKey
    DeleteValue
    SetValue
End Enum

''' <summary>
''' Integer values Plain = 0, Wildcard = 1 and Regex = 2, stored in SearchEngine.Mode.
''' </summary>
Friend Enum SearchMode As Integer
    Plain
    Wildcard
    Regex
End Enum
