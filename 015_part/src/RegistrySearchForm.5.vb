' Drives a registry search, preview and replace/remove tool from a form. Settings are checked and
' copied into AppState, then the work runs on a Thread that is handed to a ProgressDialog together
' with a finishing callback. A scan copies checked source rows into a preview list as pairs: each
' original row is followed by a clone showing the proposed result. The removal path applies
' checked pairs and deletes both rows of a pair on success. A second path walks checked tree nodes
' and recursively matches key names, value names and value data by type, deleting or rewriting
' what matches. Runs that use a backup create a fresh BackupWriter, write its header first, add
' entries as work proceeds and save it in the finishing step.
Imports System.Threading
Imports Microsoft.Win32
Imports ComponentFactory.Krypton.Toolkit

Partial Friend NotInheritable Class RegistrySearchForm
    Inherits BaseForm
#Region " Members "
#End Region

#Region " Context "
    ''' <summary>
    ''' Removes each checked row of the refresh list whose EntryTag.Remove2 reports success; rows
    ''' that fail stay in the list, but every row advances the progress bar. BeginUpdate here is
    ''' matched by EndUpdate in FinishListUpdate, so that call must follow.
    ''' </summary>
    Private Sub RemoveCheckedItems()
        Me.keys_target_refreshlist.UseWaitCursor = True
        Me.keys_target_refreshlist.BeginUpdate()
        If _backupEnabled Then
            ' A new BackupWriter per run keeps earlier entries out of this backup, and the header
            ' is written before any Remove2 call adds entries to it.
            _changeLog = New BackupWriter()
            Me.WriteBackupHeader(_changeLog, False)
            For Each li As ListViewItem In Me.keys_target_refreshlist.CheckedItems
                If CType(li.Tag, EntryTag).Remove2(_changeLog) Then
                    li.Remove()
                End If
                Me._progressDialog.progressBAR.Value += 1
            Next
        Else
            For Each li As ListViewItem In Me.keys_target_refreshlist.CheckedItems
                ' Passing Nothing lets Remove2 act without recording a backup entry.
                If CType(li.Tag, EntryTag).Remove2(Nothing) Then
                    li.Remove()
                End If
                Me._progressDialog.progressBAR.Value += 1
            Next
        End If
        FinishListUpdate()
    End Sub
    ''' <summary>
    ''' Ends the batch update started in RemoveCheckedItems and only then saves the backup, so the
    ''' log is written after all rows were processed.
    ''' </summary>
    Private Sub FinishListUpdate()
        Me.keys_target_refreshlist.UseWaitCursor = False
        Me.keys_target_refreshlist.EndUpdate()
        If _backupEnabled Then Me.SaveBackup(_changeLog)
    End Sub
#End Region

    ''' <summary>
    ''' Refreshes the "total, separator, checked" counter of the refresh list. It is skipped while
    ''' _replaceThread is running and only updates when Helpers.check_eventfromcode returns True for
    ''' the changed item. For example, 10 rows with 3 checked give "10", separator, "3".
    ''' </summary>
    Private Sub UpdateCountLabel(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)
        If _replaceThread IsNot Nothing AndAlso _replaceThread.IsAlive Then Return
        If Helpers.check_eventfromcode(e.Item) Then _
        refresh_counter.Text = Me.keys_target_refreshlist.Items.Count.ToString() + AppPaths.watchlist_count_separator _
                                    + Me.keys_target_refreshlist.CheckedItems.Count.ToString()
    End Sub
#Region " INIT "

    ''' <summary>
    ''' Starts a scan. ValidateSettings must pass first so AppState holds the replacement values
    ''' before the scan runs. The progress maximum equals the number of checked source rows, because
    ''' AddStripedRows advances the bar once per row it copies. BeginUpdate here pairs with
    ''' EndUpdate in FinishScan.
    ''' </summary>
    Private Sub StartScan(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not ValidateSettings() Then Return
        Me.keys_target_watchlist.Items.Clear()
        Me.keys_target_watchlist.UseWaitCursor = True
        Me.keys_target_watchlist.BeginUpdate()
        Me._progressDialog = New ProgressDialog()
        _progressDialog.progressBAR.Maximum = Me.keys_target_devlist.CheckedItems.Count
        Me._progressDialog.Text = Helpers.textContainer(ErrorKind.cnst_progresswatcher)
        _scanThread = New Thread(AddressOf ScanEntries)
        ' The thread is not started here; it is handed to the progress dialog with FinishScan as
        ' the completion callback.
        Me._progressDialog.set_threadobj(ProgressDialog.ProgressDialogAction.cnst_generatevar, _scanThread, AddressOf FinishScan)
    End Sub
    ''' <summary>
    ''' Clears old error marks, then reads the replacement input for the current SearchScope into
    ''' AppState. It returns False and marks the offending control on the first invalid input, and
    ''' returns True otherwise, including for scopes not listed.
    ''' </summary>
    Private Function ValidateSettings() As Boolean
        _errorProvider.Clear()
        Select Case AppState.SearchScope
            Case SearchScope.Keys
                AppState.ReplaceText = Me.textbox_replace.Text
            Case SearchScope.ValueNames
                If AppState.SearchDwordValues Then
                    ' The up-down value is a Decimal and can exceed what a DWORD holds; this check
                    ' rejects it before Convert.ToUInt32 would throw.
                    If Me.MaxResultsUpDown.Value > UInteger.MaxValue Then
                        _errorProvider.ShowError(Me.MaxResultsUpDown, ErrorKind.cnst_invalid, _
                                                 Me.MaxResultsUpDown.Value.ToString() + " > " + UInteger.MaxValue.ToString())
                        Return False
                    End If
                    AppState.DwordReplaceValue = Convert.ToUInt32(Me.MaxResultsUpDown.Value)
                End If
                If AppState.SearchQwordValues Then
                    AppState.QwordReplaceValue = Convert.ToUInt64(Me.MaxResultsUpDown.Value)
                End If
            Case SearchScope.ValueContents
                If Me.textbox_replacebytes.TextLength = 0 Then
                    _errorProvider.ShowError(Me.textbox_replacebytes, ErrorKind.cnst_empty)
                    Return False
                End If
                ' Normalises the byte text and writes it back to the box. Outer commas and spaces
                ' are trimmed, inner spaces are removed, and then CollapseSeparators is applied
                ' with ','. For example, " 0A, ff ," becomes "0A,ff" after the trim and the space
                ' removal.
                Me.textbox_replacebytes.Text = Helpers.CollapseSeparators(Me.textbox_replacebytes.Text.Trim(","c, " "c).Replace(" ", ""), ","c)
                AppState.BinaryReplacePattern = Me.textbox_replacebytes.Text
                Try
                    Dim byte_list As New List(Of Byte)()
                    ' Each comma-separated piece is parsed as hexadecimal, so "0A,ff" yields the
                    ' bytes 10 and 255. A piece such as "1G" or "100" throws and lands in the
                    ' Catch, which reports error 1.
                    For Each byte_text As String In Helpers.SplitText(AppState.BinaryReplacePattern, ",")
                        byte_list.Add(Convert.ToByte(byte_text, 16))
                    Next
                    ' Error 0 covers text that split into no pieces at all.
                    If byte_list.Count = 0 Then
                        _errorProvider.ShowError(Me.textbox_replacebytes, 0)
                        Return False
                    End If
                    AppState.BinaryReplaceBytes = byte_list.ToArray()
                Catch
                    _errorProvider.ShowError(Me.textbox_replacebytes, 1)
                    Return False
                End Try
        End Select
        Return True
    End Function
    ''' <summary>
    ''' Runs on the scan thread. It sorts checked source rows into three lists by EntryTag.Kind and
    ''' copies them into the preview list: value data first, then value names, then keys. Only the
    ''' key rows are sorted, using EntryComparer, and rows of any other Kind are skipped. The shared
    ''' temp_rgb carries the stripe colour across the three groups.
    ''' </summary>
    Private Sub ScanEntries()
        Dim temp_watchpoints As New List(Of ListViewItem)()
        Dim temp_devlist As New List(Of ListViewItem)()
        Dim temp_different As New List(Of ListViewItem)()
        Dim temp_rgb As Color = Color.White
        For Each li As ListViewItem In Me.keys_target_devlist.CheckedItems
            With CType(li.Tag, EntryTag)
                Select Case .Kind
                    Case EditKind.Key
                        temp_watchpoints.Add(li)
                    Case EditKind.ValueName
                        temp_devlist.Add(li)
                    Case EditKind.ValueData
                        temp_different.Add(li)
                End Select
            End With
        Next
        AddStripedRows(temp_different, temp_rgb, EditKind.ValueData)
        AddStripedRows(temp_devlist, temp_rgb, EditKind.ValueName)
        Dim watchcomparer As New EntryComparer()
        temp_watchpoints.Sort(watchcomparer)
        AddStripedRows(temp_watchpoints, temp_rgb, EditKind.Key)
        FinishScan()
    End Sub
    ''' <summary>
    ''' Ends the batch update and sets the counter. The preview list holds two rows per entry, so
    ''' both halves of the label show Items.Count \ 2; for 6 rows the label reads "3", separator,
    ''' "3".
    ''' </summary>
    Private Sub FinishScan()
        Me.keys_target_watchlist.UseWaitCursor = False
        Me.keys_target_watchlist.EndUpdate()
        Me.group_counter.Text = (Me.keys_target_watchlist.Items.Count \ 2).ToString() + AppPaths.watchlist_count_separator _
                                + (Me.keys_target_watchlist.Items.Count \ 2).ToString()
    End Sub
    ''' <summary>
    ''' Adds two clones of each source row to the preview list: first the unchanged row, then a copy
    ''' whose column for this kind shows EntryTag.ToDisplayText. That column is 1 for keys, 2 for
    ''' value names and 4 for value data. SyncPairedCheck and RunRemoval rely on each pair sitting
    ''' at indices 2n and 2n+1. BGcolour is ByRef so the White/LightGreen alternation continues
    ''' between calls, and both rows of a pair share one colour.
    ''' </summary>
    Private Sub AddStripedRows(ByVal key_list As List(Of ListViewItem), ByRef BGcolour As Color, _
                                                      ByVal segregate As EditKind)
        Dim subitem_index As Integer
        If segregate = EditKind.Key Then
            subitem_index = 1
        ElseIf segregate = EditKind.ValueName Then
            subitem_index = 2
        ElseIf segregate = EditKind.ValueData Then
            subitem_index = 4
        End If

        For Each targetlist_key As ListViewItem In key_list
            Dim current_container As EntryTag = CType(targetlist_key.Tag, EntryTag)
            Dim treenode_watchpoints, treenode_devlist As ListViewItem
            treenode_devlist = CType(targetlist_key.Clone(), ListViewItem)
            treenode_watchpoints = CType(targetlist_key.Clone(), ListViewItem)
            treenode_devlist.BackColor = BGcolour
            treenode_watchpoints.BackColor = BGcolour
            treenode_watchpoints.SubItems.Item(subitem_index).Text = current_container.ToDisplayText()
            Me.keys_target_watchlist.Items.Add(treenode_devlist)
            Me.keys_target_watchlist.Items.Add(treenode_watchpoints)
            If BGcolour = Color.White Then
                BGcolour = Color.LightGreen
            Else
                BGcolour = Color.White
            End If
            ' Shows the number of pairs added so far while the scan fills the list.
            Me.group_counter.Text = (Me.keys_target_watchlist.Items.Count \ 2).ToString()
            Me._progressDialog.progressBAR.Value += 1
        Next
    End Sub

    ''' <summary>
    ''' Keeps the check boxes of each pair equal. An even index is the original row, whose partner
    ''' is the next row; an odd index is the preview row, whose partner is the previous one. The
    ''' inequality tests leave a partner that is already in step alone, so a mirrored change does
    ''' not bounce back. The handler is ignored while the scan thread runs, since rows are still
    ''' being added.
    ''' </summary>
    Private Sub SyncPairedCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)
        If _scanThread IsNot Nothing AndAlso _scanThread.IsAlive Then Return
        Dim clicked_node As ListViewItem = e.Item, node_index As Integer
        node_index = clicked_node.Index
        If (node_index Mod 2) = 0 Then
            ' The last row may be an even index without a partner, so the partner is only touched
            ' if it exists.
            If Not (Me.keys_target_watchlist.Items.Count <= (node_index + 1)) Then
                If Me.keys_target_watchlist.Items.Item(node_index + 1).Checked <> clicked_node.Checked Then
                    Me.keys_target_watchlist.Items.Item(node_index + 1).Checked = clicked_node.Checked
                End If
            End If
        Else
            If Me.keys_target_watchlist.Items.Item(node_index - 1).Checked <> clicked_node.Checked Then _
            Me.keys_target_watchlist.Items.Item(node_index - 1).Checked = clicked_node.Checked
        End If
        ' Both halves count pairs; for example, 8 rows with 4 checked give "4", separator, "2".
        Me.group_counter.Text = (Me.keys_target_watchlist.Items.Count \ 2).ToString() + _
                                  AppPaths.watchlist_count_separator + (Me.keys_target_watchlist.CheckedItems.Count \ 2).ToString()
    End Sub

    ''' <summary>
    ''' Requires at least one checked row and an OK confirmation, with Cancel as the default button,
    ''' before RunRemoval starts. The progress maximum is the checked row count \ 2, since each
    ''' checked pair yields one step.
    ''' </summary>
    Private Sub RemoveSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        _errorProvider.Clear()
        If keys_target_watchlist.CheckedItems.Count = 0 Then
            _errorProvider.ShowError(Me.keys_target_watchlist, 2) : Return
        ElseIf MessageBox.Show(AppPaths.textlist()(4), _
                               "?", MessageBoxButtons.OKCancel, _
                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
            Return
        End If
        Me.keys_target_watchlist.UseWaitCursor = True
        Me.keys_target_watchlist.BeginUpdate()
        Me._progressDialog = New ProgressDialog()
        _progressDialog.progressBAR.Maximum = (Me.keys_target_watchlist.CheckedItems.Count \ 2)
        Me._progressDialog.Text = Helpers.textContainer(ErrorKind.cnst_progresswatcher)
        Me._progressDialog.set_threadobj(ProgressDialog.ProgressDialogAction.cnst_generatevar, New Thread(AddressOf RunRemoval), AddressOf FinishRemoval)
    End Sub
    ''' <summary>
    ''' Applies every checked pair and removes both rows of each pair whose EntryTag.Apply succeeds.
    ''' With backups on, it first records the planned changes in a fresh BackupWriter while the bar
    ''' shows a marquee, then applies value entries before key entries.
    ''' </summary>
    Private Sub RunRemoval()
        Dim i, j, k As Integer, current_key As ListViewItem
        Dim tcontainer_current As EntryTag
        Dim current_path As String
        Dim add_value, segregate_remove As Boolean
        If _backupEnabled Then
            Me._progressDialog.progressBAR.Style = ProgressBarStyle.Marquee
            Me._changeLog = New BackupWriter()
            Me.WriteBackupHeader(Me._changeLog, True)
            Dim segregate_devlist As List(Of ListViewItem) = New List(Of ListViewItem)()
            Dim segregate_watchlist As List(Of ListViewItem) = New List(Of ListViewItem)()
            ' Only even indices are read, so each pair is visited once through its original row;
            ' those rows are split into key entries and value entries.
            For i = 0 To (Me.keys_target_watchlist.Items.Count - 1) Step 2
                current_key = Me.keys_target_watchlist.Items.Item(i)
                If current_key.Checked Then
                    tcontainer_current = CType(current_key.Tag, EntryTag)
                    If (tcontainer_current.Kind = EditKind.Key) Then
                        segregate_devlist.Add(current_key)
                    Else
                        segregate_watchlist.Add(current_key)
                    End If
                End If
            Next
            ' A value entry is written to the backup only if no checked key entry has the same
            ' path or an ancestor path, as judged by IsSubPath.
            For Each watchlist_key As ListViewItem In segregate_watchlist
                tcontainer_current = CType(watchlist_key.Tag, EntryTag)
                current_path = tcontainer_current.KeyPath
                add_value = True
                For j = 0 To (segregate_devlist.Count - 1)
                    If IsSubPath(CType(segregate_devlist.Item(j).Tag, EntryTag).KeyPath, current_path) Then
                        add_value = False : Exit For
                    End If
                Next
                If add_value Then
                    _changeLog.addkey(current_path, tcontainer_current.ValueName, True)
                End If
            Next
            ' Each key entry is logged only if no entry still behind it in the queue has the same
            ' path or an ancestor path; entries already taken from the front are not compared. For
            ' the queue "A\B", "A", the entry "A\B" is skipped because "A" follows it, and "A" is
            ' logged.
            Dim key_queue As List(Of ListViewItem) = New List(Of ListViewItem)()
            key_queue.InsertRange(0, segregate_devlist)
            While key_queue.Count > 0
                current_key = key_queue.Item(0)
                tcontainer_current = CType(current_key.Tag, EntryTag)
                current_path = tcontainer_current.KeyPath
                segregate_remove = True
                For k = 1 To (key_queue.Count - 1)
                    If IsSubPath(CType(key_queue.Item(k).Tag, EntryTag).KeyPath, current_path) Then
                        segregate_remove = False : Exit For
                    End If
                Next
                If segregate_remove Then _
                _changeLog.deletekey(current_path)
                key_queue.RemoveAt(0)
            End While


            Me._progressDialog.progressBAR.Style = ProgressBarStyle.Continuous
            For Each watchlist_key As ListViewItem In segregate_watchlist
                tcontainer_current = CType(watchlist_key.Tag, EntryTag)
                ' On success the partner at Index + 1 is removed first, because removing the
                ' original first would move the partner down into the original's index.
                If tcontainer_current.Apply(Nothing) Then _
                Me.keys_target_watchlist.Items.Item(watchlist_key.Index + 1).Remove() : watchlist_key.Remove()
                Me._progressDialog.progressBAR.Value += 1
            Next
            ' Key entries advance i only when Apply fails. A success removes the entry from
            ' segregate_devlist, so the next entry moves into slot i. Each success also logs a
            ' "-"-prefixed addkey entry for the path rewritten with NewName by
            ' AppState.ReplaceTrailingText.
            i = 0
            While i < segregate_devlist.Count
                current_key = segregate_devlist.Item(i)
                tcontainer_current = CType(current_key.Tag, EntryTag)
                If tcontainer_current.Apply(Nothing) Then
                    _changeLog.addkey("-" & AppState.ReplaceTrailingText(tcontainer_current.KeyPath, tcontainer_current.NewName))
                    Me.keys_target_watchlist.Items.Item(current_key.Index + 1).Remove() : current_key.Remove()
                    segregate_devlist.RemoveAt(i)
                Else : i += 1
                End If
                Me._progressDialog.progressBAR.Value += 1
            End While
        Else
            ' Without backups, checked rows are visited in list order and only the even (original)
            ' rows are applied. As above, the preview partner at Index + 1 is removed before the
            ' original.
            For Each clicked_node As ListViewItem In Me.keys_target_watchlist.CheckedItems
                If (clicked_node.Index Mod 2) = 0 Then
                    tcontainer_current = CType(clicked_node.Tag, EntryTag)
                    If tcontainer_current.Apply(Nothing) Then
                        Me.keys_target_watchlist.Items.Item(clicked_node.Index + 1).Remove() : clicked_node.Remove()
                    End If
                    Me._progressDialog.progressBAR.Value += 1
                End If
            Next
        End If
        ' The worker closes the dialog and ends the batch update itself; FinishRemoval is also the
        ' callback given to the dialog.
        Me._progressDialog.Close()
        FinishRemoval()

    End Sub
    ''' <summary>
    ''' Ends the update begun in RemoveSelected and saves the backup collected by RunRemoval.
    ''' </summary>
    Private Sub FinishRemoval()
        Me.keys_target_watchlist.UseWaitCursor = False
        Me.keys_target_watchlist.EndUpdate()
        If _backupEnabled Then Me.SaveBackup(_changeLog)
    End Sub


    ''' <summary>
    ''' Tells whether child_path equals parent_path or lies below it, comparing characters exactly
    ''' and case-sensitively. A shared prefix alone is not enough: the next child character must be
    ''' a backslash. "HKCU\Soft" against "HKCU\Software" fails at 'w', "HKCU\Software" against
    ''' "HKCU\Software\X" passes, and equal paths pass.
    ''' </summary>
    Private Shared Function IsSubPath(ByRef parent_path As String, ByRef child_path As String) As Boolean
        If (parent_path.Length > child_path.Length) Then Return False
        For i As Integer = 0 To (parent_path.Length - 1)
            If parent_path(i) <> child_path(i) Then Return False
        Next
        If parent_path.Length <> child_path.Length Then
            If child_path(parent_path.Length) <> "\" Then Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Starts the tree-based run once the options validate. The walk-subtree checkbox chooses
    ''' ScanNodes, with DeleteKeysOnly taken from filter_rulecount, or RemoveFromNodes.
    ''' RemoveFromNodes first needs ValidateSettings; on failure the form switches to the explicit
    ''' tab. Nothing is cleared before the user confirms. After OK the three lists and the change
    ''' counter are reset and, with backups on, a new BackupWriter gets its header before the thread
    ''' is handed over.
    ''' </summary>
    Private Sub OnRunClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me._errorProvider.Clear()
        If Not Me.ValidateAndReadOptions() Then
            MessageBox.Show(Me.Messages(0), "!", MessageBoxButtons.OK, MessageBoxIcon.Error) : Return
        End If
        Dim krnl_thread As Thread = Nothing
        If Me.checkbox_del_walksubtree.Checked Then
            AppState.DeleteKeysOnly = Me.filter_rulecount.Checked
            krnl_thread = New Thread(AddressOf ScanNodes)
        Else
            If Not Me.ValidateSettings() Then
                Me.tpuni_del_modes.SelectedTab = Me.tab_del_explicit
                Return
            End If
            krnl_thread = New Thread(AddressOf RemoveFromNodes)
        End If
        If MessageBox.Show(AppPaths.textlist()(4), _
                               "?", MessageBoxButtons.OKCancel, _
                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
            Return
        End If
        Me.keys_target_devlist.Items.Clear()
        Me.keys_target_watchlist.Items.Clear()
        Me.keys_target_refreshlist.Items.Clear()
        Me._changeCount = 0
        If _backupEnabled Then
            Me._changeLog = New BackupWriter()
            Me.WriteBackupHeader(Me._changeLog, Me.checkbox_backup_walksubtree.Checked)
        End If
        ' Marquee style is used because the number of keys the walk will visit is not known
        ' beforehand.
        Me._progressDialog = New ProgressDialog() : Me._progressDialog.progressBAR.Style = ProgressBarStyle.Marquee
        Me._progressDialog.Text = Helpers.textContainer(ErrorKind.cnst_progresswatcher)
        Me._progressDialog.set_threadobj(ProgressDialog.ProgressDialogAction.cnst_generatevar, krnl_thread, AddressOf FinishRun)
    End Sub
    Private Sub FinishRun()
        If _backupEnabled Then Me.SaveBackup(Me._changeLog)
    End Sub
    ''' <summary>
    ''' For each checked tree node, obtains a RegistryKey and scans it for the current SearchScope.
    ''' Root nodes keep their open key in Tag and are not closed here; deeper nodes are opened from
    ''' the node's FullPath and closed after the scan. A node whose key cannot be opened is skipped.
    ''' </summary>
    Private Sub ScanNodes()
        Dim maybe_null As Microsoft.Win32.RegistryKey, tw As TreeNode
        For Each tw In Me._checkedNodes
            maybe_null = Nothing
            If tw.Parent Is Nothing Then
                maybe_null = CType(tw.Tag, Microsoft.Win32.RegistryKey)
            Else
                Try
                    maybe_null = InputValidator.opendeeperkey(tw.FullPath(), False)
                Catch : End Try
            End If
            If maybe_null Is Nothing Then Continue For
            Select Case AppState.SearchScope
                Case SearchScope.Keys
                    Me.ScanStringKey(maybe_null, tw.Text())
                Case SearchScope.ValueNames
                    Me.ScanNumericKey(maybe_null)
                Case SearchScope.ValueContents
                    Me.ScanBinaryKey(maybe_null)
            End Select
            If tw.Parent IsNot Nothing Then maybe_null.Close()
        Next
        ' Saves the backup once all nodes are done.
        FinishRun()
    End Sub
    Private Sub ScanStringKey(ByVal key_venom As Microsoft.Win32.RegistryKey, _
                              ByVal sub_path As String)
        Me.ScanStringTree(key_venom, sub_path, AppState.FilterKeyNames(key_venom.Name))
    End Sub
    ''' <summary>
    ''' Recursively deletes matches under key_venom in this order: an excluded key ends the branch;
    ''' a matching key name deletes the whole key and ends the branch if that worked; then value
    ''' names and value data are tested; then subkeys are visited. For subkeys, sub_path is the bare
    ''' key name, so name tests see only the last path segment.
    ''' </summary>
    Private Sub ScanStringTree(ByVal key_venom As Microsoft.Win32.RegistryKey, _
                              ByVal sub_path As String, _
                              ByVal namematch As Boolean)
        ' namematch is computed once at the starting key and passed down unchanged.
        If namematch AndAlso Helpers.exclusion_confirm(AppState.MatchedKeyNames, key_venom.Name) Then Return
        If AppState.ScanAllValues AndAlso AppState.MatchesSearch(sub_path) Then
            If DeleteKey(key_venom.Name) Then Return
        End If
        Dim value_name As String
        Dim str_item As String
        If AppState.MatchAll Then
            For Each value_name In key_venom.GetValueNames()
                ' And, not AndAlso, means DeleteValue runs on every match. The walk of this key
                ' stops only when DeleteKeysOnly is set, because then DeleteValue has removed the
                ' whole key.
                If AppState.MatchesSearch(value_name) AndAlso _
                (AppState.DeleteKeysOnly And DeleteValue(key_venom.Name, value_name)) Then Return
            Next
        End If
        If AppState.SearchData Then
            For Each str_valuename As String In key_venom.GetValueNames()
                Dim regVALUEkind As RegistryValueKind = key_venom.GetValueKind(str_valuename)
                ' Each data type has its own switch: REG_SZ with ExactMatch, REG_EXPAND_SZ with
                ' ShowDetails, and REG_MULTI_SZ with Highlight. Empty or missing data is never
                ' tested.
                If AppState.ExactMatch AndAlso _
                regVALUEkind = Microsoft.Win32.RegistryValueKind.String Then
                    Dim value_content As String = CStr(key_venom.GetValue(str_valuename))
                    If value_content IsNot Nothing AndAlso value_content.Length > 0 Then
                        If AppState.MatchesSearch(value_content) AndAlso _
                        (AppState.DeleteKeysOnly And DeleteValue(key_venom.Name, str_valuename)) Then Return
                    End If
                ElseIf AppState.ShowDetails AndAlso _
                regVALUEkind = Microsoft.Win32.RegistryValueKind.ExpandString Then
                    ' Reading with DoNotExpandEnvironmentNames matches the stored text, such as
                    ' "%SystemRoot%\x", rather than its expanded form.
                    Dim value_content As String = CStr(key_venom.GetValue(str_valuename, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames))
                    If value_content IsNot Nothing AndAlso value_content.Length > 0 Then
                        If AppState.MatchesSearch(value_content) AndAlso _
                        (AppState.DeleteKeysOnly And DeleteValue(key_venom.Name, str_valuename)) Then Return
                    End If
                ElseIf AppState.Highlight AndAlso _
                regVALUEkind = Microsoft.Win32.RegistryValueKind.MultiString Then
                    Dim array_content() As String = CType(key_venom.GetValue(str_valuename), String())
                    If array_content IsNot Nothing AndAlso array_content.Length > 0 Then
                        ' A multi-string value counts as one hit if any element matches, and the
                        ' loop stops at the first match.
                        Dim filter_hits As Boolean = False
                        For Each str_item In array_content
                            If AppState.MatchesSearch(str_item) Then
                                filter_hits = True : Exit For
                            End If
                        Next
                        If filter_hits AndAlso _
                        (AppState.DeleteKeysOnly And DeleteValue(key_venom.Name, str_valuename)) Then Return
                    End If
                End If
            Next
        End If
        If AppState.SearchSubKeys Then
            ' A subkey that cannot be opened or scanned throws into the empty Catch, so the walk
            ' goes on with the next sibling. Using closes each opened subkey.
            For Each substring As String In key_venom.GetSubKeyNames()
                Try
                    Using sub_key As RegistryKey = key_venom.OpenSubKey(substring)
                        Me.ScanStringTree(sub_key, substring, namematch)
                    End Using
                Catch
                End Try
            Next
        End If
    End Sub

    Private Sub ScanNumericKey(ByVal key_venom As Microsoft.Win32.RegistryKey)
        Me.ScanNumericTree(key_venom, AppState.FilterKeyNames(key_venom.Name))
    End Sub
    ''' <summary>
    ''' Deletes values whose DWORD or QWORD data equals the search number, when that type is
    ''' enabled, then recurses into subkeys under the same rules as ScanStringTree.
    ''' </summary>
    Private Sub ScanNumericTree(ByVal key_venom As Microsoft.Win32.RegistryKey, _
                            ByVal namematch As Boolean)
        If namematch AndAlso Helpers.exclusion_confirm(AppState.MatchedKeyNames, key_venom.Name) Then Return
        Dim watchdig_type As Microsoft.Win32.RegistryValueKind
        For Each str_valuename As String In key_venom.GetValueNames()
            watchdig_type = key_venom.GetValueKind(str_valuename)
            If AppState.SearchDwordValues AndAlso watchdig_type = RegistryValueKind.DWord Then
                ' GetValue returns DWORD data as a signed Integer, so it goes through
                ' Helpers.ToUnsigned before being compared with the UInt32 setting. QWORD data is
                ' handled the same way through Long.
                Dim value_content As UInt32 = Helpers.ToUnsigned(CInt(key_venom.GetValue(str_valuename)))
                If value_content = AppState.DwordSearchValue Then
                    If AppState.DeleteKeysOnly And DeleteValue(key_venom.Name, str_valuename) Then Return
                End If
            ElseIf AppState.SearchQwordValues AndAlso watchdig_type = RegistryValueKind.QWord Then
                Dim value_content As UInt64 = Helpers.ToUnsigned(CLng(key_venom.GetValue(str_valuename)))
                If value_content = AppState.QwordSearchValue Then
                    If AppState.DeleteKeysOnly And DeleteValue(key_venom.Name, str_valuename) Then Return
                End If
            End If
        Next
        If AppState.SearchSubKeys Then
            For Each substring As String In key_venom.GetSubKeyNames()
                Try
                    Using sub_key As RegistryKey = key_venom.OpenSubKey(substring)
                        Me.ScanNumericTree(sub_key, namematch)
                    End Using
                Catch
                End Try
            Next
        End If
    End Sub

    Private Sub ScanBinaryKey(ByVal key_venom As Microsoft.Win32.RegistryKey)
        Me.ScanBinaryTree(key_venom, AppState.FilterKeyNames(key_venom.Name))
    End Sub
    ''' <summary>
    ''' Deletes REG_BINARY values whose bytes satisfy AppState.ContainsSearchBytes and ignores other
    ''' value types. Recursion and error handling match the other scan trees.
    ''' </summary>
    Private Sub ScanBinaryTree(ByVal key_venom As Microsoft.Win32.RegistryKey, _
                                 ByVal namematch As Boolean)
        If namematch AndAlso Helpers.exclusion_confirm(AppState.MatchedKeyNames, key_venom.Name) Then Return
        Dim watchdig_type As Microsoft.Win32.RegistryValueKind
        For Each str_valuename As String In key_venom.GetValueNames()
            watchdig_type = key_venom.GetValueKind(str_valuename)
            If watchdig_type = RegistryValueKind.Binary Then
                Dim value_content As Byte() = CType(key_venom.GetValue(str_valuename), Byte())
                If AppState.ContainsSearchBytes(value_content) Then
                    If AppState.DeleteKeysOnly And DeleteValue(key_venom.Name, str_valuename) Then Return
                End If
            End If
        Next
        If AppState.SearchSubKeys Then
            For Each substring As String In key_venom.GetSubKeyNames()
                Try
                    Using sub_key As RegistryKey = key_venom.OpenSubKey(substring)
                        Me.ScanBinaryTree(sub_key, namematch)
                    End Using
                Catch
                End Try
            Next
        End If
    End Sub
    ''' <summary>
    ''' Deletes a key and counts it. The backup entry is written before the attempt and remains if
    ''' DELETESUBKEY throws; in that case the Catch falls through and the function returns the
    ''' Boolean default, False.
    ''' </summary>
    Private Function DeleteKey(ByVal sub_path As String) As Boolean
        If _backupEnabled Then _
        Me._changeLog.deletekey(sub_path)
        Try
            InputValidator.DELETESUBKEY(sub_path)
            Me._changeCount += 1
            Me.key_status.Text = Me._changeCount.ToString()
            Return True
        Catch
        End Try
    End Function

    ''' <summary>
    ''' With DeleteKeysOnly set, a matching value removes its entire key, value_name goes unused,
    ''' and the result reports whether the deletion succeeded. Otherwise only the named value is
    ''' deleted, outside any Try, and True is returned.
    ''' </summary>
    Private Function DeleteValue(ByVal sub_path As String, ByVal value_name As String) As Boolean
        If AppState.DeleteKeysOnly Then
            If _backupEnabled Then _
            Me._changeLog.deletekey(sub_path)
            Try
                InputValidator.DELETESUBKEY(sub_path)
                Me._changeCount += 1
                Me.key_status.Text = Me._changeCount.ToString()
                Return True
            Catch
            End Try
        Else
            If _backupEnabled Then _
            Me._changeLog.addkey(sub_path, value_name, True)
            InputValidator.DELETE_VALUEONLY(sub_path, New String() {value_name})
            Me._changeCount += 1
            Me.key_status.Text = Me._changeCount.ToString()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Performs the same node walk as ScanNodes, including key opening, skipping and closing, but
    ''' dispatches to the rewriting routines for the current SearchScope. It saves the backup at the
    ''' end.
    ''' </summary>
    Private Sub RemoveFromNodes()
        Dim pirate As Microsoft.Win32.RegistryKey, tw As TreeNode
        For Each tw In Me._checkedNodes
            pirate = Nothing
            If tw.Parent Is Nothing Then
                pirate = CType(tw.Tag, Microsoft.Win32.RegistryKey)
            Else
                Try
                    pirate = InputValidator.opendeeperkey(tw.FullPath(), False)
                Catch : End Try
            End If
            If pirate Is Nothing Then Continue For
            Select Case AppState.SearchScope
                Case SearchScope.Keys
                    Me.RemoveStringKey(pirate, tw.Text())
                Case SearchScope.ValueNames
                    Me.RemoveNumericKey(pirate)
                Case SearchScope.ValueContents
                    Me.SearchKey(pirate)
            End Select
            If tw.Parent IsNot Nothing Then pirate.Close()
        Next
        FinishRun()
    End Sub
    Private Sub RemoveStringKey(ByVal key_venom As Microsoft.Win32.RegistryKey, _
                              ByVal sub_path As String)
        Me.RemoveStringTree(key_venom, sub_path, AppState.FilterKeyNames(key_venom.Name), _backupEnabled)
    End Sub
    ''' <summary>
    ''' Recursively applies replacements in a key: subkeys first, then string data, then value
    ''' names, and the key's own name last, so every earlier step still reaches the key by its
    ''' current key_venom.Name. backup_key starts as _backupEnabled. Once a matching key is logged
    ''' with deletekey, it becomes False for that key's whole subtree, so descendants are not logged
    ''' again.
    ''' </summary>
    Private Sub RemoveStringTree(ByVal key_venom As Microsoft.Win32.RegistryKey, _
                              ByVal sub_path As String, _
                              ByVal namematch As Boolean, _
                              ByVal backup_key As Boolean)
        If namematch AndAlso Helpers.exclusion_confirm(AppState.MatchedKeyNames, key_venom.Name) Then Return
        If (AppState.ScanAllValues And backup_key) AndAlso AppState.MatchesSearch(sub_path) Then
            _changeLog.deletekey(key_venom.Name)
            backup_key = False
        End If
        If AppState.SearchSubKeys Then
            For Each substring As String In key_venom.GetSubKeyNames()
                Try
                    Using sub_key As RegistryKey = key_venom.OpenSubKey(substring)
                        Me.RemoveStringTree(sub_key, substring, namematch, backup_key)
                    End Using
                Catch
                End Try
            Next
        End If
        Dim str_item As String
        Dim value_name As String
        If AppState.SearchData Then
            For Each str_valuename As String In key_venom.GetValueNames()
                Dim regVALUEkind As RegistryValueKind = key_venom.GetValueKind(str_valuename)
                If AppState.ExactMatch AndAlso _
                regVALUEkind = Microsoft.Win32.RegistryValueKind.String Then
                    Dim value_content As String = CStr(key_venom.GetValue(str_valuename))
                    If value_content IsNot Nothing AndAlso value_content.Length > 0 Then
                        If AppState.MatchesSearch(value_content) Then
                            ' WriteValue receives the key path, the value name, the original data
                            ' and its kind; the three type branches use the same switches as
                            ' ScanStringTree.
                            Me.WriteValue(key_venom.Name, str_valuename, value_content, regVALUEkind)
                        End If
                    End If
                ElseIf AppState.ShowDetails AndAlso _
                regVALUEkind = Microsoft.Win32.RegistryValueKind.ExpandString Then
                    Dim value_content As String = CStr(key_venom.GetValue(str_valuename, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames))
                    If value_content IsNot Nothing AndAlso value_content.Length > 0 Then
                        If AppState.MatchesSearch(value_content) Then
                            Me.WriteValue(key_venom.Name, str_valuename, value_content, regVALUEkind)
                        End If
                    End If
                ElseIf AppState.Highlight AndAlso _
                regVALUEkind = Microsoft.Win32.RegistryValueKind.MultiString Then
                    Dim array_content() As String = CType(key_venom.GetValue(str_valuename), String())
                    If array_content IsNot Nothing AndAlso array_content.Length > 0 Then
                        Dim filter_hits As Boolean = False
                        For Each str_item In array_content
                            If AppState.MatchesSearch(str_item) Then
                                filter_hits = True : Exit For
                            End If
                        Next
                        If filter_hits Then
                            Me.WriteValue(key_venom.Name, str_valuename, array_content, regVALUEkind)
                        End If
                    End If
                End If
            Next
        End If
        If AppState.MatchAll Then
            For Each value_name In key_venom.GetValueNames()
                If AppState.MatchesSearch(value_name) Then
                    Me.RenameValue(key_venom.Name, value_name)
                End If
            Next
        End If
        If AppState.ScanAllValues AndAlso AppState.MatchesSearch(sub_path) Then
            Me.RemoveValue(key_venom.Name, sub_path)
        End If
    End Sub
    ''' <summary>
    ''' Passes the key and its name-filter result to FindNumericValues.
    ''' </summary>
    Private Sub RemoveNumericKey(ByVal key_venom As Microsoft.Win32.RegistryKey)
        Me.FindNumericValues(key_venom, AppState.FilterKeyNames(key_venom.Name))
    End Sub
#End Region

End Class
