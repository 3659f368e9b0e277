' Searches registry subtrees under the selected tree nodes and either deletes what matches or
' rewrites it, optionally writing everything it touches to a backup log. StartScan validates the
' options, clears the lists, the counter and the log, and then runs ProcessTreeNodes (deleting
' walkers) or ProcessTreeNodesRecursive (rewriting walkers) through a BackgroundTask. Each of
' these dispatches on SearchEngine.Mode to a text, DWORD/QWORD or binary walker that recurses
' through subkeys. A separate preview path copies checked MainListView items into SecondListView
' as before/after row pairs and keeps each pair checked together; RunCheckedDelete then applies
' the checked pairs in CommitChanges. In each pair the original row sits at an even index and its
' changed copy right after it, and several methods depend on that layout. BackupLog, _logEnabled
' and _changeCount are shared by both paths.
Imports Microsoft.Win32
Imports System.Threading
Imports c
Imports c.c
Imports c.d.c

Partial Friend NotInheritable Class RegistrySearchForm
    Inherits BaseForm

#Region "Start Replace"

    ''' <summary>
    ''' 查找前的一些验证。
    ''' </summary>
    Private Function ValidateInputs() As Boolean
        ' Clears earlier error marks, then copies the replacement input for the current mode into
        ' SearchEngine. It returns False at the first invalid field. In Regex mode, ReplaceWith
        ' has already been assigned by the time byte parsing can fail.
        Me.ErrorIndicator.Clear()

        Select Case SearchEngine.Mode
            Case SearchMode.Plain
                SearchEngine.ReplacePattern = Me.FourthTextBox.Text
            Case SearchMode.Wildcard
                If SearchEngine.ReplaceInData Then
                    ' One up-down feeds both ReplaceDword and ReplaceQword, so a value that fits
                    ' only in 64 bits is refused only when DWORD replacement is on. For example,
                    ' 4294967296 shows "4294967296 > 4294967295".
                    If Me.ReplaceNumberUpDown.Value > UInt32.MaxValue Then
                        Me.ErrorIndicator.ShowError(Me.ReplaceNumberUpDown, ErrorKind.Invalid, Me.ReplaceNumberUpDown.Value.ToString + " > " + UInt32.MaxValue.ToString)
                        Return False
                    End If
                    SearchEngine.ReplaceDword = Convert.ToUInt32(Me.ReplaceNumberUpDown.Value)
                End If
                If SearchEngine.Recursive Then
                    SearchEngine.ReplaceQword = Convert.ToUInt64(Me.ReplaceNumberUpDown.Value)
                End If
            Case SearchMode.Regex
                If Me.ThirdTextBox.TextLength = 0 Then
                    Me.ErrorIndicator.ShowError(Me.ThirdTextBox, ErrorKind.Empty)
                    Return False
                End If
                ' Normalizes the hex list and writes it back, so the box shows exactly what gets
                ' parsed. " 0a, ff " loses its outer commas and spaces and then its inner spaces,
                ' giving "0a,ff". TextUtils.CollapseRepeats is then applied with the comma.
                Me.ThirdTextBox.Text = TextUtils.CollapseRepeats(Me.ThirdTextBox.Text.Trim(","c, " "c).Replace(" ", ""), ","c)
                SearchEngine.ReplaceWith = Me.ThirdTextBox.Text
                Try
                    Dim bytes As New List(Of Byte)
                    ' Each part must parse as a base-16 byte: "0a" gives 10 and "ff" gives 255. A
                    ' part such as "zz" or "100" throws, and the Catch below reports it as
                    ' Invalid.
                    For Each part As String In ControlHelper.SplitText(SearchEngine.ReplaceWith, ","c)
                        bytes.Add(Convert.ToByte(part, 16))
                    Next
                    ' If splitting yields no parts, the input is reported as Empty instead of
                    ' storing an empty pattern.
                    If bytes.Count = 0 Then
                        Me.ErrorIndicator.ShowError(Me.ThirdTextBox, ErrorKind.Empty)
                        Return False
                    End If
                    SearchEngine.ReplaceBinary = bytes.ToArray()
                Catch
                    Me.ErrorIndicator.ShowError(Me.ThirdTextBox, ErrorKind.Invalid)
                    Return False
                End Try
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Builds the before/after preview from MainListView's checked items, grouped by their tag's
    ''' Action. SetValue entries come first, then DeleteValue, then DeleteKey entries sorted with
    ''' ItemComparer; any other Action is ignored. One shade variable is passed through all three
    ''' calls, so the colour keeps alternating across group boundaries.
    ''' </summary>
    Private Sub ShadeCheckedItems(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim keyItems As New List(Of ListViewItem)
        Dim valueItems As New List(Of ListViewItem)
        Dim setItems As New List(Of ListViewItem)
        Dim shade As Color = Color.White


        For Each item As ListViewItem In Me.MainListView.CheckedItems
            Dim info As ItemTag = item.Tag
            Select Case info.Action
                Case ChangeKind.DeleteKey
                    keyItems.Add(item)
                Case ChangeKind.DeleteValue
                    valueItems.Add(item)
                Case ChangeKind.SetValue
                    setItems.Add(item)
            End Select
        Next item

        Me.AddShadedItems(setItems, shade, ChangeKind.SetValue)
        Me.AddShadedItems(valueItems, shade, ChangeKind.DeleteValue)

        keyItems.Sort(New ItemComparer)

        Me.AddShadedItems(keyItems, shade, ChangeKind.DeleteKey)
    End Sub
    ''' <summary>
    ''' Appends two clones per item: the unchanged row and a copy whose column for this kind shows
    ''' info.Describe(). The column is 1 for DeleteKey, 2 for DeleteValue and 4 for SetValue. The
    ''' original always lands on an even index with its changed copy next, which SyncPairedItem and
    ''' CommitChanges rely on. shade is ByRef so the caller gets the colour left after the last
    ''' pair.
    ''' </summary>
    Private Sub AddShadedItems(ByVal items As List(Of ListViewItem), ByRef shade As Color, ByVal kind As ChangeKind)
        Dim column As Integer
        Select Case kind
            Case ChangeKind.DeleteKey
                column = 1
            Case ChangeKind.DeleteValue
                column = 2
            Case ChangeKind.SetValue
                column = 4
        End Select

        For Each item As ListViewItem In items
            Dim info As ItemTag = item.Tag
            Dim original As ListViewItem = item.Clone
            Dim changed As ListViewItem = item.Clone
            original.BackColor = shade
            changed.BackColor = shade
            changed.SubItems(column).Text = info.Describe()
            Me.SecondListView.Items.Add(original)
            Me.SecondListView.Items.Add(changed)
            ' Both rows of a pair share one colour and the colour flips once per pair, so pairs
            ' alternate between white and light green.
            If shade = Color.White Then
                shade = Color.LightGreen
            Else
                shade = Color.White
            End If
            ' Counts pairs, not rows: three items make six rows and the label shows 3.
            Me.ReplaceCountLabel.Text = Me.SecondListView.Items.Count \ 2
        Next item
    End Sub
    ''' <summary>
    ''' Keeps both rows of a pair in the same checked state. An even row pushes its state to the
    ''' next row, and an odd row pushes it to the previous one.
    ''' </summary>
    Private Sub SyncPairedItem(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles SecondListView.ItemChecked
        ' 避免在执行过程中发生自触发事件
        If Not Me._monitorThread Is Nothing AndAlso Me._monitorThread.IsAlive Then Exit Sub

        Dim item As ListViewItem = e.Item
        Dim index As Integer = item.Index
        If index Mod 2 = 0 Then
            If Me.SecondListView.Items.Count > index + 1 Then
                ' Setting the partner's Checked raises ItemChecked again for the partner. The
                ' inequality test makes that second call do nothing, which stops the
                ' back-and-forth.
                If Me.SecondListView.Items(index + 1).Checked <> item.Checked Then
                    Me.SecondListView.Items(index + 1).Checked = item.Checked
                End If
            End If
        ElseIf Me.SecondListView.Items(index - 1).Checked <> item.Checked Then
            Me.SecondListView.Items(index - 1).Checked = item.Checked
        End If
        ' Shows the total number of pairs on the first line and the checked pairs on the second,
        ' halving the checked row count because pairs are kept in step. For example, 10 rows with
        ' 4 checked show 5 and 2.
        Me.ReplaceCountLabel.Text = Me.SecondListView.Items.Count \ 2 & vbNewLine & Me.SecondListView.CheckedItems.Count \ 2
    End Sub
    ''' <summary>
    ''' Applies the checked preview pairs after a confirmation whose default button is Cancel.
    ''' SecondListView redraw is suspended and a wait cursor shown while CommitChanges runs through
    ''' BackgroundTask. When logging is on, the backup is finalised afterwards.
    ''' </summary>
    Private Sub RunCheckedDelete(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApplyReplaceButton.Click
        Me.ErrorIndicator.Clear()
        ' At least one checked row is required; otherwise the list is marked with a
        ' NothingSelected error.
        If Me.SecondListView.CheckedItems.Count = 0 Then
            Me.ErrorIndicator.ShowError(Me.SecondListView, ErrorKind.NothingSelected)
            Exit Sub
        End If


        If MessageBox.Show(ArrayMath.GetString(Weekday.Thursday), "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
            Exit Sub
        End If

        Me.SecondListView.UseWaitCursor = True
        Me.SecondListView.BeginUpdate()

        Dim worker As BackgroundTask = (New BackgroundTask With {.WaitForCompletion = True, .IsBackground = True})
        worker.SetWork(New BackgroundTask.ScanCallback(AddressOf Me.CommitChanges))
        worker.Run()

        Me.SecondListView.UseWaitCursor = False
        Me.SecondListView.EndUpdate()

        If Me._logEnabled Then Me._MakeBackup(Me.BackupLog)

    End Sub
    ''' <summary>
    ''' 替换完成
    ''' </summary>
    Private Sub CommitChanges(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With logging on, backups are written first and then the changes applied; without
        ' logging, the checked originals are applied directly. Each successful Apply removes both
        ' rows of its pair, so pairs that failed stay in the list.
        If Me._logEnabled Then
            Me.BackupLog = New LogWriter
            Me._MakeBackupHeader(Me.BackupLog, True)


            ' 方便用于注册表处理
            Dim keyItems As New List(Of ListViewItem)
            Dim valueItems As New List(Of ListViewItem)
            ' Only even indexes are read, so each pair is handled once, through its original row.
            For I As Integer = 0 To Me.SecondListView.Items.Count - 1 Step 2
                Dim item As ListViewItem = Me.SecondListView.Items(I)
                If item.Checked Then
                    Dim info As ItemTag = item.Tag
                    If info.Action = ChangeKind.DeleteKey Then
                        keyItems.Add(item)
                    Else
                        valueItems.Add(item)
                    End If
                End If
            Next I

            ' A value is backed up on its own only when no checked key deletion covers its key.
            ' For example, a value under HKCU\A\B is skipped when HKCU\A is checked, because
            ' BackupKey is called for HKCU\A below.
            For Each valueItem As ListViewItem In valueItems
                Dim info As ItemTag = valueItem.Tag
                Dim path As String = info.KeyPath
                Dim standalone As Boolean = True
                For I As Integer = 0 To keyItems.Count - 1
                    If RegistrySearchForm.IsParentKey(CType(keyItems(I).Tag, ItemTag).KeyPath, path) Then
                        standalone = False
                        Exit For
                    End If
                Next I
                If standalone Then Me.BackupLog.BackupValue(path, info.ValueName, True)
            Next valueItem

            ' Each key is compared only with the keys still after it in pending. It is backed up
            ' unless one of those is its parent or has the same path. Because IsParentKey is True
            ' for equal paths, of two identical entries only the later one is backed up.
            Dim pending As New List(Of ListViewItem)
            pending.InsertRange(0, keyItems)
            While pending.Count > 0
                Dim first As ListViewItem = pending(0)
                Dim info As ItemTag = first.Tag
                Dim path As String = info.KeyPath
                Dim outermost As Boolean = True
                For I As Integer = 1 To pending.Count - 1
                    If RegistrySearchForm.IsParentKey(CType(pending(I).Tag, ItemTag).KeyPath, path) Then
                        outermost = False
                        Exit For
                    End If
                Next I
                If outermost Then Me.BackupLog.BackupKey(path)
                pending.RemoveAt(0)
            End While

            ' 处理成功的
            For Each valueItem As ListViewItem In valueItems
                Dim info As ItemTag = valueItem.Tag
                If info.Apply(Nothing) Then
                    Me.SecondListView.Items(Me.SecondListView.Items.IndexOf(valueItem) + 1).Remove()
                    valueItem.Remove()
                End If
            Next valueItem

            ' Walks keyItems once. On success the entry and both of its rows are removed and index
            ' stays put, because the next item has shifted into that slot. On failure index steps
            ' past the entry, so failed keys remain in keyItems.
            Dim index As Integer = 0
            While index < keyItems.Count
                Dim keyItem As ListViewItem = keyItems(index)
                Dim info As ItemTag = keyItem.Tag
                If info.Apply(Nothing) Then
                    ' The log line is written only after Apply succeeds, built from the key path
                    ' and the tag's NewName.
                    Me.BackupLog.WriteLine("-" & SearchEngine.ReplaceTail(info.KeyPath, info.NewName))
                    Me.SecondListView.Items(Me.SecondListView.Items.IndexOf(keyItem) + 1).Remove()
                    keyItem.Remove()
                    keyItems.RemoveAt(index)
                Else
                    index += 1
                End If
            End While

        Else

            ' 处理成功的
            For Each item As ListViewItem In Me.SecondListView.CheckedItems.Cast(Of ListViewItem).ToArray()
                If Me.SecondListView.Items.IndexOf(item) Mod 2 = 0 Then
                    Dim info As ItemTag = item.Tag
                    If info.Apply(Nothing) Then
                        Me.SecondListView.Items(Me.SecondListView.Items.IndexOf(item) + 1).Remove()
                        item.Remove()
                    End If
                End If
            Next item
        End If
    End Sub
    ''' <summary>
    ''' Tests whether childPath equals parentPath or lies below it, comparing characters exactly, so
    ''' case matters. "HKCU\Soft" against "HKCU\Software" fails because the next character is "w",
    ''' not a backslash. "HKCU\Software" against "HKCU\Software\X" succeeds, and identical paths
    ''' return True.
    ''' </summary>
    Private Shared Function IsParentKey(ByVal parentPath As String, ByVal childPath As String) As Boolean
        If parentPath.Length > childPath.Length Then Return False
        For I As Integer = 0 To parentPath.Length - 1
            If parentPath(I) <> childPath(I) Then Return False
        Next
        If parentPath.Length <> childPath.Length Then
            ' 字串不等长时，带 \ 的子项
            If childPath(parentPath.Length) <> "\"c Then
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Starts a direct run. With the silent delete option only the delete-whole-key choice is read;
    ''' otherwise ValidateInputs must pass, and on failure the tab holding the inputs is shown.
    ''' After confirmation, with Cancel as the default, all three lists and the change counter are
    ''' cleared.
    ''' </summary>
    Private Sub StartScan(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        Me.ErrorIndicator.Clear()
        If Not Me.ValidateAndLoadOptions Then
            MessageBox.Show(MessageTexts(0), "!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Me.SilentDeleteRadioButton.Checked Then
            SearchEngine.DeleteWholeKey = Me.FirstRadioButton.Checked
        ElseIf Not Me.ValidateInputs Then
            Me.HostedContentView.SelectedTab = Me.ThirdTabPage
            Exit Sub
        End If

        If MessageBox.Show(ArrayMath.GetString(Weekday.Thursday), "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then Exit Sub

        Me.MainListView.Items.Clear()
        Me.SecondListView.Items.Clear()
        Me.ThirdListView.Items.Clear()
        Me._changeCount = 0

        If Me._logEnabled Then
            Me.BackupLog = New LogWriter
            ' The header's second argument is whether silent replace is selected.
            Me._MakeBackupHeader(Me.BackupLog, Me.SilentReplaceRadioButton.Checked)
        End If


        Dim worker As BackgroundTask = (New BackgroundTask With {.WaitForCompletion = True, .IsBackground = True})
        ' The silent delete option runs the deleting walkers; any other choice runs the rewriting
        ' ones.
        If Me.SilentDeleteRadioButton.Checked Then
            worker.SetWork(New BackgroundTask.ScanCallback(AddressOf Me.ProcessTreeNodes))
        Else
            worker.SetWork(New BackgroundTask.ScanCallback(AddressOf Me.ProcessTreeNodesRecursive))
        End If
        worker.Run()

        ' The log is finalised only after worker.Run returns.
        If Me._logEnabled Then Me._MakeBackup(Me.BackupLog)

    End Sub

#End Region

#Region "Search"
    ''' <summary>
    ''' For each root node, opens its key and hands it to the walker chosen by SearchEngine.Mode.
    ''' ScanKey, FindDwordMatches and FindBinaryMatches remove what they match through DeleteKey and
    ''' DeleteValue.
    ''' </summary>
    Private Sub ProcessTreeNodes(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each node As TreeNode In Me.RootNodes
            Dim key As RegistryKey = Nothing
            ' A top-level node carries its open RegistryKey in Tag, and that key is not closed
            ' here. Any other node is opened from its FullPath; if opening fails, key stays
            ' Nothing and the node is skipped.
            If node.Parent Is Nothing Then
                key = node.Tag
            Else
                Try
                    key = RegistryHelper.OpenKeyWithAccess(node.FullPath, False)
                Catch
                End Try
            End If


            If Not key Is Nothing Then
                Select Case SearchEngine.Mode
                    Case SearchMode.Plain
                        Me.ScanKey(key, node.Text)
                    Case SearchMode.Wildcard
                        Me.FindDwordMatches(key)
                    Case SearchMode.Regex
                        Me.FindBinaryMatches(key)
                End Select
                ' Only keys opened in this loop are closed.
                If Not node.Parent Is Nothing Then key.Close()
            End If
        Next node
    End Sub
#End Region


#Region "Replace"
    ''' <summary>
    ''' Handles nodes the same way as ProcessTreeNodes, but Mode selects ProcessKey,
    ''' DeleteDwordValuesInKey or DeleteBinaryValuesInKey. These pass matches to WriteValue and
    ''' WriteDefaultValue.
    ''' </summary>
    Private Sub ProcessTreeNodesRecursive(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each node As TreeNode In Me.RootNodes
            Dim key As RegistryKey = Nothing
            If node.Parent Is Nothing Then
                key = node.Tag
            Else
                Try
                    key = RegistryHelper.OpenKeyWithAccess(node.FullPath, False)
                Catch
                End Try
            End If

            If Not key Is Nothing Then
                Select Case SearchEngine.Mode
                    Case SearchMode.Plain
                        Me.ProcessKey(key, node.Text)
                    Case SearchMode.Wildcard
                        Me.DeleteDwordValuesInKey(key)
                    Case SearchMode.Regex
                        Me.DeleteBinaryValuesInKey(key)
                End Select
                If Not node.Parent Is Nothing Then key.Close()
            End If
        Next node
    End Sub

    ''' <summary>
    ''' SearchEngine.FilterNames is evaluated once for the starting key, and the result is passed
    ''' unchanged to every level of the recursion; the other walkers start the same way.
    ''' </summary>
    Private Sub ScanKey(ByVal key As RegistryKey, ByVal keyName As String)
        Me.ScanKeyValues(key, keyName, SearchEngine.FilterNames(key.Name))
    End Sub
    Private Sub ScanKeyValues(ByVal key As RegistryKey, ByVal keyName As String, ByVal filter As Boolean)
        ' With filter set, a key for which ControlHelper.ContainsPath returns True is skipped together with
        ' all its subkeys.
        If filter AndAlso ControlHelper.ContainsPath(SearchEngine.MatchedNames, key.Name) Then Exit Sub

        ' A matching key name deletes the whole key. If that succeeds, nothing else in this key or
        ' below it is examined.
        If SearchEngine.IncludeValueNames AndAlso SearchEngine.MatchesText(keyName) Then
            If Me.DeleteKey(key.Name) Then Exit Sub
        End If

        If SearchEngine.SearchKeys Then
            ' GetValueNames returns an array, so values deleted during the loop do not disturb the
            ' enumeration.
            For Each valueName As String In key.GetValueNames
                Dim matched As String = valueName
                ' VB's And evaluates both sides, so DeleteValue runs for every match. With
                ' DeleteWholeKey False it deletes just the value and the condition is False, so
                ' scanning goes on. With DeleteWholeKey True it deletes the key, and a success
                ' ends the walk of a key that no longer exists.
                If SearchEngine.MatchesText(matched) AndAlso (SearchEngine.DeleteWholeKey And Me.DeleteValue(key.Name, matched)) Then Exit Sub
            Next valueName
        End If

        If SearchEngine.SearchValueNames Then
            For Each valueName As String In key.GetValueNames
                Dim kind As RegistryValueKind = key.GetValueKind(valueName)
                ' String data is checked when SearchData is set, ExpandString when ReplaceInKeys
                ' is set and MultiString when ReplaceInValueNames is set. Empty or missing data
                ' never matches.
                If SearchEngine.SearchData AndAlso kind = RegistryValueKind.String Then
                    Dim text As String = key.GetValue(valueName)
                    If Not text Is Nothing AndAlso text.Length > 0 Then
                        If SearchEngine.MatchesText(text) AndAlso (SearchEngine.DeleteWholeKey And Me.DeleteValue(key.Name, valueName)) Then Exit Sub
                    End If
                ElseIf SearchEngine.ReplaceInKeys AndAlso kind = RegistryValueKind.ExpandString Then
                    ' DoNotExpandEnvironmentNames makes the match run on the stored text, e.g.
                    ' "%TEMP%\x", rather than the expanded path.
                    Dim text As String = key.GetValue(valueName, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)
                    If Not text Is Nothing AndAlso text.Length > 0 Then
                        If SearchEngine.MatchesText(text) AndAlso (SearchEngine.DeleteWholeKey And Me.DeleteValue(key.Name, valueName)) Then Exit Sub
                    End If
                ElseIf SearchEngine.ReplaceInValueNames AndAlso kind = RegistryValueKind.MultiString Then
                    Dim lines() As String = key.GetValue(valueName)
                    If Not lines Is Nothing AndAlso lines.Length > 0 Then
                        Dim found As Boolean = False
                        ' A multi-string counts as matching as soon as any one of its lines
                        ' matches.
                        For Each line As String In lines
                            If SearchEngine.MatchesText(line) Then
                                found = True
                                Exit For
                            End If
                        Next line
                        If found Then If SearchEngine.DeleteWholeKey And Me.DeleteValue(key.Name, valueName) Then Exit Sub
                    End If
                End If
            Next valueName
        End If

        If SearchEngine.IncludeKeys Then
            ' Subkeys are opened read-only by OpenSubKey and disposed by Using. The Catch covers
            ' the whole recursive call, so an error anywhere below skips the rest of that subtree
            ' silently.
            For Each subKeyName As String In key.GetSubKeyNames
                Try
                    Using subKey As RegistryKey = key.OpenSubKey(subKeyName)
                        Me.ScanKeyValues(subKey, subKeyName, filter)
                    End Using
                Catch
                End Try
            Next subKeyName
        End If


        Exit Sub
    End Sub

    Private Sub FindDwordMatches(ByVal key As RegistryKey)
        Me.FindDwordMatchesRecursive(key, SearchEngine.FilterNames(key.Name))
    End Sub
    ''' <summary>
    ''' Compares DWORD values with FindDword when ReplaceInData is set, and QWORD values with
    ''' FindQword when Recursive is set. Matches are deleted through DeleteValue with the same And
    ''' behaviour as in ScanKeyValues, and subkeys follow when IncludeKeys is set.
    ''' </summary>
    Private Sub FindDwordMatchesRecursive(ByVal key As RegistryKey, ByVal filter As Boolean)
        If filter AndAlso ControlHelper.ContainsPath(SearchEngine.MatchedNames, key.Name) Then Exit Sub

        For Each valueName As String In key.GetValueNames
            Dim kind As RegistryValueKind = key.GetValueKind(valueName)
            If SearchEngine.ReplaceInData AndAlso kind = RegistryValueKind.DWord Then
                ' GetValue returns a DWORD as Integer, and it goes through ByteConverter.ToUnsigned before
                ' being compared with FindDword.
                Dim number As UInteger = ByteConverter.ToUnsigned(CInt(key.GetValue(valueName)))
                If number = SearchEngine.FindDword Then
                    If SearchEngine.DeleteWholeKey And Me.DeleteValue(key.Name, valueName) Then Exit Sub
                End If
            ElseIf SearchEngine.Recursive AndAlso kind = RegistryValueKind.QWord Then
                ' QWORD data comes back from GetValue as a Long and goes through the same
                ' conversion as the DWORD case before comparing.
                Dim number As ULong = ByteConverter.ToUnsigned(CLng(key.GetValue(valueName)))
                If number = SearchEngine.FindQword Then
                    If SearchEngine.DeleteWholeKey And Me.DeleteValue(key.Name, valueName) Then Exit Sub
                End If
            End If
        Next valueName
        If SearchEngine.IncludeKeys Then
            For Each subKeyName As String In key.GetSubKeyNames
                Try
                    Using subKey As RegistryKey = key.OpenSubKey(subKeyName)
                        Me.FindDwordMatchesRecursive(subKey, filter)
                    End Using
                Catch
                End Try
            Next subKeyName
        End If
    End Sub
    Private Sub FindBinaryMatches(ByVal key As RegistryKey)
        Me.FindBinaryMatchesRecursive(key, SearchEngine.FilterNames(key.Name))
    End Sub
    ''' <summary>
    ''' Only Binary values are examined; those whose bytes satisfy SearchEngine.ContainsBytes are
    ''' deleted through DeleteValue.
    ''' </summary>
    Private Sub FindBinaryMatchesRecursive(ByVal key As RegistryKey, ByVal filter As Boolean)
        If filter AndAlso ControlHelper.ContainsPath(SearchEngine.MatchedNames, key.Name) Then Exit Sub

        For Each valueName As String In key.GetValueNames
            Dim kind As RegistryValueKind = key.GetValueKind(valueName)
            If kind = RegistryValueKind.Binary Then
                Dim data() As Byte = key.GetValue(valueName)
                If SearchEngine.ContainsBytes(data) Then
                    If SearchEngine.DeleteWholeKey And Me.DeleteValue(key.Name, valueName) Then Exit Sub
                End If
            End If
        Next valueName

        If SearchEngine.IncludeKeys Then
            For Each subKeyName As String In key.GetSubKeyNames
                Try
                    Using subKey As RegistryKey = key.OpenSubKey(subKeyName)
                        Me.FindBinaryMatchesRecursive(subKey, filter)
                    End Using
                Catch
                End Try
            Next subKeyName
        End If
    End Sub

    ''' <summary>
    ''' The key is written to the backup log before the delete is tried, so it is logged even when
    ''' the delete fails. Returns True on success; a thrown error falls through and the function
    ''' returns its default False.
    ''' </summary>
    Private Function DeleteKey(ByVal keyPath As String) As Boolean
        If Me._logEnabled Then Me.BackupLog.BackupKey(keyPath)
        Try
            RegistryHelper.DeleteKey(keyPath)
            ' _changeCount is shared by every delete and rename helper and reset in StartScan; the
            ' label shows the running total.
            Me._changeCount += 1
            Me.SilentCountLabel.Text = Me._changeCount
            Return True
        Catch
        End Try
    End Function
    ''' <summary>
    ''' With DeleteWholeKey, the entire key holding the value is backed up and deleted, and False is
    ''' returned if that throws. Otherwise only the value is backed up and deleted, with no Try. An
    ''' error from DeleteValues therefore reaches the caller; inside a recursive walk, the subkey
    ''' loop's Catch then ends that subtree.
    ''' </summary>
    Private Function DeleteValue(ByVal keyPath As String, ByVal valueName As String) As Boolean
        If SearchEngine.DeleteWholeKey Then
            If Me._logEnabled Then Me.BackupLog.BackupKey(keyPath)
            Try
                RegistryHelper.DeleteKey(keyPath)
                Me._changeCount += 1
                Me.SilentCountLabel.Text = Me._changeCount
                Return True
            Catch
            End Try
        Else
            If Me._logEnabled Then Me.BackupLog.BackupValue(keyPath, valueName, True)
            RegistryHelper.DeleteValues(keyPath, New String() {valueName})
            Me._changeCount += 1
            Me.SilentCountLabel.Text = Me._changeCount
            Return True
        End If
    End Function

    Private Sub ProcessKey(ByVal key As RegistryKey, ByVal keyName As String)
        ' logKey starts as _logEnabled, so no key backups are made when logging is off.
        Me.ProcessKeyRecursive(key, keyName, SearchEngine.FilterNames(key.Name), Me._logEnabled)
    End Sub
    Private Sub ProcessKeyRecursive(ByVal key As RegistryKey, ByVal keyName As String, ByVal filter As Boolean, ByVal logKey As Boolean)
        If filter AndAlso ControlHelper.ContainsPath(SearchEngine.MatchedNames, key.Name) Then Exit Sub

        ' When the key's own name matches, the whole key is backed up once and logKey is cleared,
        ' so no key below it is backed up again.
        If SearchEngine.IncludeValueNames And logKey Then
            If SearchEngine.MatchesText(keyName) Then
                Me.BackupLog.BackupKey(key.Name)
                logKey = False
            End If
        End If

        ' Subkeys are handled before this key's values and name. Renaming this key last keeps
        ' key.Name, and the paths built from it for the children, valid while they are processed.
        If SearchEngine.IncludeKeys Then
            For Each subKeyName As String In key.GetSubKeyNames
                Try
                    Using subKey As RegistryKey = key.OpenSubKey(subKeyName)
                        Me.ProcessKeyRecursive(subKey, subKeyName, filter, logKey)
                    End Using
                Catch
                End Try
            Next subKeyName
        End If


        If SearchEngine.SearchValueNames Then
            For Each valueName As String In key.GetValueNames
                Dim kind As RegistryValueKind = key.GetValueKind(valueName)
                ' The same kind rules apply as in ScanKeyValues. Matching data is passed to
                ' WriteValue with the full text, or all the lines, and the value kind.
                If SearchEngine.SearchData AndAlso kind = RegistryValueKind.String Then
                    Dim text As String = key.GetValue(valueName)
                    If Not text Is Nothing AndAlso text.Length > 0 Then
                        If SearchEngine.MatchesText(text) Then Me.WriteValue(key.Name, valueName, text, kind)
                    End If
                ElseIf SearchEngine.ReplaceInKeys AndAlso kind = RegistryValueKind.ExpandString Then
                    Dim text As String = key.GetValue(valueName, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)
                    If Not text Is Nothing AndAlso text.Length > 0 Then
                        If SearchEngine.MatchesText(text) Then Me.WriteValue(key.Name, valueName, text, kind)
                    End If
                ElseIf SearchEngine.ReplaceInValueNames AndAlso kind = RegistryValueKind.MultiString Then
                    Dim lines() As String = key.GetValue(valueName)
                    If Not lines Is Nothing AndAlso lines.Length > 0 Then
                        Dim found As Boolean = False
                        For Each line As String In lines
                            If SearchEngine.MatchesText(line) Then
                                found = True
                                Exit For
                            End If
                        Next line
                        If found Then
                            Me.WriteValue(key.Name, valueName, lines, kind)
                        End If
                    End If
                End If
            Next valueName
        End If

        ' 注册表项名称
        If SearchEngine.SearchKeys Then
            ' Value names are renamed after their data is written, so the data writes above still
            ' find each value under its old name.
            For Each valueName As String In key.GetValueNames
                Dim matched As String = valueName
                If SearchEngine.MatchesText(matched) Then
                    Me.WriteValue(key.Name, matched)
                End If
            Next valueName
        End If
        ' The key itself is renamed last, after everything inside it has been handled under the
        ' old path.
        If SearchEngine.IncludeValueNames AndAlso SearchEngine.MatchesText(keyName) Then
            Me.WriteDefaultValue(key.Name, keyName)
        End If
    End Sub

    Private Sub DeleteDwordValuesInKey(ByVal key As RegistryKey)
        Me.DeleteDwordValues(key, SearchEngine.FilterNames(key.Name))
    End Sub
    ''' <summary>
    ''' Matching DWORD values (ReplaceInData) and QWORD values (Recursive) are passed to WriteValue
    ''' with the matched number and kind, not deleted. Subkeys follow when IncludeKeys is set.
    ''' </summary>
    Private Sub DeleteDwordValues(ByVal key As RegistryKey, ByVal filter As Boolean)
        If filter AndAlso ControlHelper.ContainsPath(SearchEngine.MatchedNames, key.Name) Then Exit Sub

        For Each valueName As String In key.GetValueNames
            Dim kind As RegistryValueKind = key.GetValueKind(valueName)
            If SearchEngine.ReplaceInData AndAlso kind = RegistryValueKind.DWord Then
                Dim number As UInteger = ByteConverter.ToUnsigned(CInt(key.GetValue(valueName)))
                If number = SearchEngine.FindDword Then
                    Me.WriteValue(key.Name, valueName, number, kind)
                End If
            ElseIf SearchEngine.Recursive AndAlso kind = RegistryValueKind.QWord Then
                Dim number As ULong = ByteConverter.ToUnsigned(CLng(key.GetValue(valueName)))
                If number = SearchEngine.FindQword Then
                    Me.WriteValue(key.Name, valueName, number, kind)
                End If
            End If
        Next valueName

        If SearchEngine.IncludeKeys Then
            For Each subKeyName As String In key.GetSubKeyNames
                Try
                    Using subKey As RegistryKey = key.OpenSubKey(subKeyName)
                        Me.DeleteDwordValues(subKey, filter)
                    End Using
                Catch
                End Try
            Next subKeyName
        End If

    End Sub

    Private Sub DeleteBinaryValuesInKey(ByVal key As RegistryKey)
        Me.DeleteBinaryValues(key, SearchEngine.FilterNames(key.Name))
    End Sub
    ''' <summary>
    ''' Binary values that satisfy ContainsBytes are passed to WriteValue with their bytes and kind,
    ''' and subkeys follow when IncludeKeys is set.
    ''' </summary>
    Private Sub DeleteBinaryValues(ByVal key As RegistryKey, ByVal filter As Boolean)

        If filter AndAlso ControlHelper.ContainsPath(SearchEngine.MatchedNames, key.Name) Then Exit Sub

        For Each valueName As String In key.GetValueNames
            Dim kind As RegistryValueKind = key.GetValueKind(valueName)
            If kind = RegistryValueKind.Binary Then
                Dim data() As Byte = key.GetValue(valueName)
                If SearchEngine.ContainsBytes(data) Then
                    Me.WriteValue(key.Name, valueName, data, kind)
                End If
            End If
        Next valueName

        If SearchEngine.IncludeKeys Then
            For Each subKeyName As String In key.GetSubKeyNames
                Try
                    Using subKey As RegistryKey = key.OpenSubKey(subKeyName)
                        Me.DeleteBinaryValues(subKey, filter)
                    End Using
                Catch
                End Try
            Next subKeyName
        End If
    End Sub
#End Region

#Region "Replace String"
    ''' <summary>
    ''' Renames the key to the name produced by SearchEngine.ReplaceMatches(keyName), passing
    ''' CreateMissingKeys. Only after success is the counter raised and a "-" line logged from the
    ''' path and the old name. Returns True on success and the default False when the rename throws.
    ''' </summary>
    Private Function WriteDefaultValue(ByVal keyPath As String, ByVal keyName As String) As Boolean
        Try
            RegistryHelper.RenameKeyPathOverwrite(keyPath, SearchEngine.ReplaceMatches(keyName), SearchEngine.CreateMissingKeys)
            Me._changeCount += 1 : Me.SilentCountLabel.Text = Me._changeCount
            If Me._logEnabled Then Me.BackupLog.WriteLine("-" & SearchEngine.ReplaceTail(keyPath, keyName))
            Return True
        Catch
        End Try
    End Function
    ''' <summary>
    ''' When logging, backs up the value first, then renames it to ReplaceMatches(valueName) with
    ''' CreateMissingValues. The counter rises only on success, and a thrown error yields False.
    ''' </summary>
    Private Function WriteValue(ByVal keyPath As String, ByVal valueName As String) As Boolean
        If Me._logEnabled Then Me.BackupLog.BackupValue(keyPath, valueName, True)
        Try
            RegistryHelper.RenameValueOverwrite(keyPath, valueName, SearchEngine.ReplaceMatches(valueName), SearchEngine.CreateMissingValues)
            Me._changeCount += 1 : Me.SilentCountLabel.Text = Me._changeCount
            Return True
        Catch
        End Try
    End Function
#End Region


End Class
