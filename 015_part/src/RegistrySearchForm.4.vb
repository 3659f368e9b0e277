Imports System.IO
Imports Microsoft.Win32

Partial Friend NotInheritable Class RegistrySearchForm
    Inherits BaseForm
    Implements ISearchView

    ''' <summary>
    ''' Enables exactly one group of controls for the current scope; a scope outside the three cases
    ''' leaves every control as it was.
    ''' </summary>
    Private Sub UpdateControlStates()
        Select Case AppState.SearchScope
            Case SearchScope.Keys
                Me.SetPanelsEnabled(True, False, False)
            Case SearchScope.ValueNames
                Me.SetPanelsEnabled(False, True, False)
            Case SearchScope.ValueContents
                Me.SetPanelsEnabled(False, False, True)
        End Select
    End Sub

    ''' <summary>
    ''' Each flag switches a pair of controls, so the key, value and contents groups can be enabled
    ''' independently.
    ''' </summary>
    Private Sub SetPanelsEnabled(ByVal booKeyNames As Boolean, ByVal booStringValues As Boolean, ByVal booBinaryAndDwordValues As Boolean)
        Me.KeysPanel.Enabled = booKeyNames
        Me.KeysOptionsPanel.Enabled = booKeyNames
        Me.ValuesPanel.Enabled = booStringValues
        Me.PatternCheckBox.Enabled = booStringValues
        Me.ContentsPanel.Enabled = booBinaryAndDwordValues
        Me.ContentsOptionsPanel.Enabled = booBinaryAndDwordValues
    End Sub

    ''' <summary>
    ''' Replaces the current selection in SearchTextBox with strText. When intCursorBackward is zero
    ''' or more, the caret is placed that many characters after the old selection start. For
    ''' example, inserting "[]" at position 5 with 1 leaves the caret at 6, between the brackets. A
    ''' negative value leaves the caret after the inserted text.
    ''' </summary>
    Private Sub InsertText(ByVal sender As Object, ByVal strText As String, ByVal intCursorBackward As Integer)
        If intCursorBackward > -1 Then
            Dim intSelectionStart As Integer = Me.SearchTextBox.SelectionStart
            Me.SearchTextBox.SelectedText = strText
            Me.SearchTextBox.SelectionStart = intSelectionStart + intCursorBackward
        Else
            Me.SearchTextBox.SelectedText = strText
        End If
        ' Gives focus back to the text box, since the insert is usually triggered from another
        ' control.
        Me.SearchTextBox.Select()
        Me.SearchTextBox.Focus()
    End Sub

    ''' <summary>
    ''' The pattern tabs and the change notifier are only usable while PatternCheckBox is checked.
    ''' </summary>
    Private Sub SyncEnabledWithCheck(ByVal sender As Object, ByVal e As EventArgs)
        Me.PatternTabControl.Enabled = Me.PatternCheckBox.Checked
        Me.PatternChangeNotifier.Enabled = Me.PatternCheckBox.Checked
    End Sub

    Private Sub OnTabSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The cast relies on the tab order matching the ChangeNotifier.TabMode values: the first
        ' tab maps to value 0, the second to 1.
        Me.PatternChangeNotifier.SetMode(CType(Me.PatternTabControl.SelectedIndex, ChangeNotifier.TabMode))
    End Sub

    ''' <summary>
    ''' When recursive search is switched on, unchecks every checked node that lies under another
    ''' checked node, so no key is searched twice. The loops rely on unchecking a node removing it
    ''' from _checkedNodes through OnNodeChecked. That is why j is not advanced after an uncheck.
    ''' </summary>
    Private Sub OnRecursiveCheckToggled(ByVal sender As Object, ByVal e As EventArgs)
        AppState.SearchSubKeys = Me.RecursiveCheckBox.Checked
        If AppState.SearchSubKeys Then
            ' With zero or one checked node, no node can be nested inside another.
            If Me._checkedNodes.Count <= 1 Then
                Return
            End If
            Dim i, j As Integer
            i = 0
            While i < Me._checkedNodes.Count
                Dim strFullPath As String = Me._checkedNodes(i).FullPath
                j = 0
                ' Scans entries before position i. Removing one of them shifts the current node
                ' one place left, so i is decreased to keep pointing at it.
                While j < i
                    ' Appending a backslash restricts the match to real descendants: "HKCU\Soft"
                    ' does not claim "HKCU\Software".
                    If Me._checkedNodes(j).FullPath.StartsWith(strFullPath & "\") Then
                        Me._checkedNodes(j).Checked() = False
                        i -= 1
                    Else
                        j += 1
                    End If
                End While
                ' Scans entries after i. Each removal pulls the next entry into slot j, so j only
                ' moves on when nothing was removed.
                j = i + 1
                While j < Me._checkedNodes.Count
                    If Me._checkedNodes(j).FullPath.StartsWith(strFullPath & "\") Then
                        Me._checkedNodes(j).Checked() = False
                    Else
                        j += 1
                    End If
                End While
                i += 1
            End While
        End If
    End Sub

    ''' <summary>
    ''' Keeps _checkedNodes equal to the set of checked tree nodes. With recursion on, checking
    ''' HKLM\Software\X while HKLM\Software is checked is undone at once. Checking HKLM while
    ''' HKLM\Software is checked instead unchecks HKLM\Software.
    ''' </summary>
    Private Sub OnNodeChecked(ByVal sender As Object, ByVal e As TreeViewEventArgs)
        Dim treenodeChecked As TreeNode = e.Node
        If treenodeChecked.Checked Then
            If AppState.SearchSubKeys Then
                Dim strFullPath As String = treenodeChecked.FullPath
                For i As Integer = Me._checkedNodes.Count - 1 To 0 Step -1
                    If strFullPath.StartsWith(Me._checkedNodes(i).FullPath & "\") Then
                        ' Unchecking here re-enters this handler with Checked false; the Return
                        ' keeps the node from being added.
                        treenodeChecked.Checked() = False
                        Return
                    End If
                Next
                ' Walks backwards because each uncheck removes an entry from _checkedNodes during
                ' the loop.
                For j As Integer = Me._checkedNodes.Count - 1 To 0 Step -1
                    If Me._checkedNodes(j).FullPath.StartsWith(strFullPath & "\") Then
                        Me._checkedNodes(j).Checked() = False
                    End If
                Next
            End If
            ' Added only after its descendants were removed, so the list never holds a node
            ' together with one of its descendants while recursion is on.
            Me._checkedNodes.Add(treenodeChecked)
        Else
            Me._checkedNodes.Remove(treenodeChecked)
        End If
    End Sub

    ''' <summary>
    ''' Restricts typing to hex digits, commas and backspace, turning lowercase letters into
    ''' uppercase. For example, 'a' becomes 'A', while 'g' becomes 'G', which is above 'F', and is
    ''' rejected. Spaces and punctuation other than commas are rejected as well.
    ''' </summary>
    Private Sub OnHexKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim iChar As Char = e.KeyChar

        If Not iChar = "," Then
            If (Convert.ToInt32(iChar) = 8) Then

                '8 backspace
                Exit Sub
            End If

            If Char.IsLetterOrDigit(iChar) = True Then
                If Char.IsLower(iChar) Then
                    iChar = Char.ToUpper(iChar)
                End If
                ' The comparison is by character code, so every letter after 'F' is blocked.
                If Char.IsLetter(iChar) AndAlso iChar > "F" Then
                    e.Handled = True
                End If
                e.KeyChar = iChar
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub OnValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Me.ValueDataCheckBox.Checked Then
            ' The DWORD options stay usable only while the number fits in 32 bits; 4294967296
            ' disables them.
            Me.DwordValuePanel.Enabled = Me.SearchValueUpDown.Value <= UInt32.MaxValue
        End If
    End Sub

    Private Sub OnResultDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim listviewTemp As ListView = CType(sender, ListView)
        ' Sub-item 1 holds the key path and sub-item 2 the value name, matching the column layout
        ' built by the Add…Result methods.
        If listviewTemp.SelectedItems.Count = 1 Then
            RegistryHelper.ShowRegEditValue(listviewTemp.SelectedItems(0).SubItems(1).Text, listviewTemp.SelectedItems(0).SubItems(2).Text)
        End If
    End Sub

    Private Sub OnItemCheckedChanged(ByVal sender As Object, ByVal e As ItemCheckedEventArgs)
        ' While the search thread is still running the label is left alone; CompleteSearch writes
        ' the final counts.
        If Not (Me._firstThread Is Nothing OrElse Not Me._firstThread.IsAlive) Then
            Exit Sub
        End If
        If Helpers.IsItemTypeValue(e.Item) Then
            ' Shows the total count and the checked count, joined by AppPaths.CountSeparator.
            Me.ResultsCountLabel.Text = CStr(Me.SearchResultsListView.Items.Count & AppPaths.CountSeparator & Me.SearchResultsListView.CheckedItems.Count)
        End If
    End Sub

    Private Sub OnDeleteKeyPressed(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs)
        ' Only the Delete key removes the selected rows, from whichever list view raised the
        ' event.
        If e.KeyCode <> Keys.Delete Then
            Exit Sub
        End If
        Dim itemTemp As ListViewItem
        For Each itemTemp In CType(sender, ListView).SelectedItems
            itemTemp.Remove()
        Next
    End Sub

    Private Sub OnHexadecimalCheckChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.SearchValueUpDown.Hexadecimal = Me.IncludeSubKeysCheckBox.Checked
    End Sub

    Private Sub OnSecondHexadecimalChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.MaxResultsUpDown.Hexadecimal = Me.ReplaceHexCheckBox.Checked
    End Sub

    Private Sub ShowValuesTab(ByVal sender As Object, ByVal e As EventArgs)
        Me.MainTabControl.SelectedTab = Me.ResultsTab
    End Sub

    Private Sub OnFlagOChanged(ByVal sender As Object, ByVal e As EventArgs)
        AppState.SkipMissing = Me.SkipMissingCheckBox.Checked
    End Sub

    Private Sub OnFlagPChanged(ByVal sender As Object, ByVal e As EventArgs)
        AppState.ForceReplace = Me.ForceReplaceCheckBox.Checked
    End Sub

    Private Sub OnSelectAllClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' Checks every row first, then reads the list back into AppState.KeyNameCache so the cache
        ' matches what is shown.
        Helpers.ApplyCheckAction(Me.ResultsListView, Helpers.CheckAction.CheckAll)

        AppState.KeyNameCache = Helpers.ReadListItems(Me.ResultsListView)
    End Sub

    Private Sub OnAddItemClicked(ByVal sender As Object, ByVal e As EventArgs)
        Me._errorProvider.Clear()

        ' Empty input is flagged on the text box and nothing is added.
        If Me.ItemTextBox.TextLength = 0 Then
            Me._errorProvider.InvokeValidationError(Me.ItemTextBox, ErrorKind.Empty)
            Exit Sub
        End If

        ' InputValidator.GetByteArrayListItem builds the row from the typed text.
        Me.ResultsListView.Items.Add(InputValidator.GetByteArrayListItem(Me.ItemTextBox.Text)).ImageIndex = 0

        ' Refreshes the cache after each addition, as OnSelectAllClicked does.
        AppState.KeyNameCache = Helpers.ReadListItems(Me.ResultsListView)
    End Sub

    ''' <summary>
    ''' LoadBackupList skips two lines of each backup file and lists the next three, so changing the
    ''' number or order of lines written here changes what the backups list shows.
    ''' </summary>
    Private Sub WriteBackupHeader(ByVal bw As BackupWriter, ByVal bool As Boolean)
        ' Writes the title and a timestamp first; the search and action lines follow in a fixed
        ' order.
        bw.Write("WellaLor - Registry Search & Replace / Delete - Backup")
        bw.Write(System.DateTime.Now.ToString())
        ' The Search line depends on the scope. Keys writes the search text. ValueNames writes the
        ' DWORD or the QWORD number, chosen by SearchDwordValues. ValueContents writes the
        ' comma-separated hex pattern.
        Select Case AppState.SearchScope
            Case SearchScope.Keys
                bw.Write("Search : " & AppState.SearchText)
            Case SearchScope.ValueNames
                If AppState.SearchDwordValues Then
                    bw.Write("Search : " & AppState.DwordSearchValue)
                Else
                    bw.Write("Search : " & AppState.QwordSearchValue)
                End If
            Case SearchScope.ValueContents
                bw.Write("Search : " & AppState.BinarySearchPattern)
        End Select
        ' bool selects a Replace line carrying the replacement for the same scope; otherwise the
        ' literal "Delete" is written.
        If bool Then
            Select Case AppState.SearchScope
                Case SearchScope.Keys
                    bw.Write("Replace : " & AppState.ReplaceText)
                Case SearchScope.ValueNames
                    If AppState.SearchDwordValues Then
                        bw.Write("Replace : " & AppState.DwordReplaceValue)
                    Else
                        bw.Write("Replace : " & AppState.QwordReplaceValue)
                    End If
                Case SearchScope.ValueContents
                    bw.Write("Replace : " & AppState.BinaryReplacePattern)
            End Select
        Else
            bw.Write("Delete")
        End If
        bw.Write(CType(Nothing, String))
    End Sub

    Private Sub SaveBackup(ByVal bw As BackupWriter)
        ' The target path is only given at Close: a unique name in _backupFolder with a .reg
        ' extension. The backups list is then reloaded so the new file shows up.
        bw.Close(Me._backupFolder & "\" & Helpers.GetUniqueFileNameWithoutExtension(True) & ".reg")
        LoadBackupList()
    End Sub

    Private Sub OnSearchClicked(ByVal sender As Object, ByVal e As EventArgs)
        Me._errorProvider.Clear()
        ' A validation failure has already marked the offending control; the message box only adds
        ' a general notice.
        If ValidateAndReadOptions() = False Then
            MessageBox.Show(Me.Messages(0), "!", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If
        ' Clears all three result lists so results from the previous run do not mix with the new
        ' one.
        Me.SearchResultsListView.Items.Clear()
        Me.ChangesListView.Items.Clear()
        Me.ReplaceListView.Items.Clear()
        Me.ResultsCountLabel.Text = "#"
        Me.SearchResultsListView.UseWaitCursor = True
        ' BeginUpdate and the wait cursor are undone in CompleteSearch.
        Me.SearchResultsListView.BeginUpdate()
        ' The thread is only created here; it is handed to the ProgressDialog with the RunThread
        ' action, with CompleteSearch as the completion callback.
        Me._firstThread = New Threading.Thread(AddressOf RunSearch)

        Me._progressDialog = New ProgressDialog
        Me._progressDialog.GetProgressBar().Style = ProgressBarStyle.Marquee

        Me._progressDialog.Text = Helpers.GetMessage(ErrorKind.PleaseWait)
        Me._progressDialog.InitializeProgressForm(ProgressDialog.ProgressDialogAction.RunThread, Me._firstThread, AddressOf CompleteSearch)
    End Sub

    ''' <summary>
    ''' Copies every option checkbox into AppState first, then checks the inputs for the current
    ''' scope. It returns False after flagging a control through _errorProvider. The AppState flags
    ''' stay updated even when it fails.
    ''' </summary>
    Private Function ValidateAndReadOptions() As Boolean
        AppState.ScanAllValues = Me.KeyNamesCheckBox.Checked
        AppState.MatchAll = Me.ValueNamesCheckBox.Checked
        AppState.SearchData = Me.ValueDataCheckBox.Checked
        AppState.IgnoreCase = Not Me.MatchCaseCheckBox.Checked
        AppState.UseStringCompare = Me.StringCompareCheckBox.Checked

        ' The Like pattern is used only when pattern matching is on and the first tab is selected;
        ' regex uses the second tab. At most one of the two is ever true.
        Dim booUseLikePattern As Boolean
        If Me.PatternCheckBox.Checked = True Then
            If Me.PatternTabControl.SelectedIndex = 0 Then
                booUseLikePattern = True
            End If
        End If
        AppState.UseLikePattern = booUseLikePattern

        Dim booUseRegex As Boolean
        If Me.PatternCheckBox.Checked = True Then
            If Me.PatternTabControl.SelectedIndex = 1 Then
                booUseRegex = True
            End If
        End If
        AppState.UseRegex = booUseRegex

        AppState.ExactMatch = Me.StringCheckBox.Checked
        AppState.ShowDetails = Me.ExpandStringCheckBox.Checked
        AppState.Highlight = Me.MultiStringCheckBox.Checked
        AppState.SearchDwordValues = Me.DwordCheckBox.Checked
        AppState.SearchQwordValues = Me.QwordCheckBox.Checked
        AppState.ConfirmChanges = Me.BinaryCheckBox.Checked

        Dim decimalTemp As Decimal
        Select Case AppState.SearchScope
            Case SearchScope.Keys
                If Me.SearchTextBox.TextLength = 0 Then
                    Me._errorProvider.InvokeValidationError(Me.SearchTextBox, ErrorKind.Empty)
                    Return False
                End If
                AppState.SearchText = Me.SearchTextBox.Text
                AppState.SearchTextLower = AppState.SearchText.ToLower()
                ' The Keys scope needs at least one target. That can be key names or value names.
                ' It can also be value data together with at least one data kind: String
                ' (ExactMatch), ExpandString (ShowDetails) or MultiString (Highlight). SearchKey
                ' gates each kind on those flags.
                If Not (AppState.ScanAllValues Or AppState.MatchAll Or (AppState.SearchData And _
                    (AppState.ExactMatch Or AppState.ShowDetails Or AppState.Highlight))) Then
                    Me._errorProvider.InvokeValidationError(Me.SearchOptionsPanel, ErrorKind.NothingChecked)
                    Return False
                End If
            Case SearchScope.ValueContents
                ' The binary scope needs both value data and the binary option checked.
                If Not (AppState.SearchData And AppState.ConfirmChanges) Then
                    Me._errorProvider.InvokeValidationError(Me.SearchOptionsPanel, ErrorKind.NothingChecked)
                    Return False
                End If

                Dim listByte As List(Of Byte)
                Try
                    ' Normalises the input before parsing. For example, " 0a, ff ," is trimmed to
                    ' "0a, ff" and then loses its spaces to give "0a,ff". The result is written
                    ' back to the box so the user sees what was searched.
                    Dim temp As String = Me.BinaryTextBox.Text.Trim(","c, " "c).Replace(" ", "")
                    Me.BinaryTextBox.Text = Helpers.ConvertStringToExplodeString(temp, ","c)
                    AppState.BinarySearchPattern = Me.BinaryTextBox.Text
                    listByte = New List(Of Byte)
                    Dim strbytes As String() = Helpers.ExplodeString(Me.BinaryTextBox.Text, ",")
                    Dim strByte As String
                    For Each strByte In strbytes
                        ' Each piece is parsed as hex. A non-hex piece or one above FF, such as
                        ' "1FF", throws, and the Catch below marks the box as invalid.
                        listByte.Add(Convert.ToByte(strByte, 16))
                    Next
                    ' Input made only of separators produces no bytes and is treated as empty.
                    If listByte.Count = 0 Then
                        Me._errorProvider.InvokeValidationError(Me.BinaryTextBox, ErrorKind.Empty)
                        Return False
                    End If
                    AppState.BinarySearchBytes = listByte.ToArray()
                Catch ex As Exception
                    MessageBox.Show(ex.ToString())
                    Me._errorProvider.InvokeValidationError(Me.BinaryTextBox, ErrorKind.Invalid)
                    Return False
                End Try
            Case SearchScope.ValueNames
                ' The ValueNames scope searches numeric data, so it needs value data plus at least
                ' one of DWORD or QWORD.
                If Not (AppState.SearchData And _
                                (AppState.SearchDwordValues Or AppState.SearchQwordValues)) Then
                    Me._errorProvider.InvokeValidationError(Me.SearchOptionsPanel, ErrorKind.NothingChecked)
                    Return False
                End If

                decimalTemp = Me.SearchValueUpDown.Value
                ' A number above UInt32.MaxValue, such as 5000000000, cannot match a DWORD. DWORD
                ' searching is switched off, along with its checkbox, and validation fails only if
                ' QWORD is off too.
                If decimalTemp <= UInt32.MaxValue Then
                    AppState.DwordSearchValue = CUInt(decimalTemp)
                Else
                    Me.DwordCheckBox.Checked = False
                    AppState.SearchDwordValues = False
                    If Not (AppState.SearchData And _
                                (AppState.SearchDwordValues Or AppState.SearchQwordValues)) Then
                        Me._errorProvider.InvokeValidationError(Me.SearchOptionsPanel, ErrorKind.NothingChecked)
                        Return False
                    End If
                End If
                ' The QWORD target is set whether or not DWORD searching is kept.
                AppState.QwordSearchValue = CULng(decimalTemp)
        End Select

        '没有搜索路径，所以要添加路径
        If Me._checkedNodes.Count = 0 Then
            Me._errorProvider.InvokeValidationError(Me.KeysTreeView, ErrorKind.NothingChecked)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Runs on the worker thread. Root nodes carry their open RegistryKey in Tag. Every other node
    ''' is opened by its full path, and a failure to open simply skips that node.
    ''' </summary>
    Private Sub RunSearch()
        Dim regkey As RegistryKey
        For Each node As TreeNode In Me._checkedNodes
            regkey = Nothing
            If node.Parent Is Nothing Then
                regkey = CType(node.Tag, RegistryKey)
            Else
                Try
                    regkey = InputValidator.OpenRegistryKey(node.FullPath, False)
                Catch
                End Try
            End If
            If regkey IsNot Nothing Then
                Select Case AppState.SearchScope
                    Case SearchScope.Keys
                        ProcessKey(regkey, node.Text)
                    Case SearchScope.ValueNames
                        SearchNumericValues(regkey)
                    Case SearchScope.ValueContents
                        SearchBinaryValues(regkey)
                End Select
                ' Only keys opened here are closed; root keys from Tag stay open for later
                ' searches.
                If node.Parent IsNot Nothing Then regkey.Close()
            End If
        Next

        CompleteSearch()
    End Sub

    Private Sub CompleteSearch()
        ' Pairs with BeginUpdate and the wait cursor set in OnSearchClicked; the label then shows
        ' total and checked counts.
        Me.SearchResultsListView.EndUpdate()
        Me.SearchResultsListView.UseWaitCursor = False
        Me.ResultsCountLabel.Text = CStr(Me.SearchResultsListView.Items.Count & AppPaths.CountSeparator & Me.SearchResultsListView.CheckedItems.Count)
    End Sub

    Private Sub ProcessKey(ByVal regkey As RegistryKey, ByVal str As String)
        ' Computes the filter flag once per start key from its full name; the same flag is passed
        ' down the whole recursion.
        SearchKey(regkey, str, AppState.FilterKeyNames(regkey.Name))
    End Sub

    ''' <summary>
    ''' When the filter flag is set, a key excluded by IsRegSectionExcluded against
    ''' AppState.MatchedKeyNames is skipped together with its whole subtree. str is the key's own
    ''' name: the tree text for a start key, the subkey name below it. Name, value-name and data
    ''' checks are independent, so one value can produce both a name row and a data row.
    ''' </summary>
    Private Sub SearchKey(ByVal regkey As RegistryKey, ByVal str As String, ByVal boolIsBackup As Boolean)
        If boolIsBackup = True Then
            If Helpers.IsRegSectionExcluded(AppState.MatchedKeyNames, regkey.Name) = True Then
                Exit Sub
            End If
        End If

        If AppState.ScanAllValues Then
            If AppState.MatchesSearch(str) Then
                AddKeyResult(regkey.Name, str)
            End If
        End If

        Dim strTemp As String

        If (AppState.MatchAll) Then
            Dim strData As String
            For Each strTemp In regkey.GetValueNames()
                strData = strTemp
                If (AppState.MatchesSearch(strData)) Then
                    AddValueNameResult(regkey.Name, strData)
                End If
            Next
        End If
        If (AppState.SearchData) Then
            Dim regValueKind As RegistryValueKind
            For Each strTemp In regkey.GetValueNames()
                regValueKind = regkey.GetValueKind(strTemp)

                ' Empty strings are never matched, and each string kind is searched only when its
                ' own flag is set.
                If (AppState.ExactMatch AndAlso regValueKind = RegistryValueKind.String) Then
                    Dim strValue As String
                    strValue = CType(regkey.GetValue(strTemp), String)
                    If Not strValue Is Nothing Then
                        If strValue.Length() > 0 Then
                            If (AppState.MatchesSearch(strValue)) Then
                                AddValueResult(regkey.Name, strTemp, regValueKind, strValue)
                            End If
                        End If
                    End If
                ElseIf (AppState.ShowDetails AndAlso (regValueKind = RegistryValueKind.ExpandString)) Then
                    Dim strValue As String
                    ' Reads the raw stored text, so %VAR% references are matched as written rather
                    ' than expanded.
                    strValue = CType(regkey.GetValue(strTemp, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames), String)
                    If Not strValue Is Nothing Then
                        If strValue.Length() > 0 Then
                            If (AppState.MatchesSearch(strValue)) Then
                                AddValueResult(regkey.Name, strTemp, regValueKind, strValue)
                            End If
                        End If
                    End If
                ElseIf (AppState.Highlight AndAlso (regValueKind = RegistryValueKind.MultiString)) Then
                    Dim strValues As String()
                    strValues = CType(regkey.GetValue(strTemp), String())
                    If (strValues IsNot Nothing) AndAlso (strValues.Length > 0) Then
                        Dim strValue As String
                        Dim booMatch As Boolean = False
                        ' One matching line is enough; the whole string array is stored with the
                        ' result.
                        For Each strValue In strValues
                            If (AppState.MatchesSearch(strValue)) Then
                                booMatch = True
                                Exit For
                            End If
                        Next strValue
                        If booMatch = True Then
                            AddValueResult(regkey.Name, strTemp, regValueKind, strValues)
                        End If
                    End If
                End If
            Next strTemp
        End If

        ' Each subkey is opened, searched and disposed before the next, so only one handle per
        ' depth level is open. A subkey that cannot be opened is skipped silently.
        If AppState.SearchSubKeys Then
            For Each strTemp In regkey.GetSubKeyNames()
                Try
                    Using subkey As RegistryKey = regkey.OpenSubKey(strTemp)
                        SearchKey(subkey, strTemp, boolIsBackup)
                    End Using
                Catch
                End Try
            Next strTemp
        End If
    End Sub

    Private Sub SearchNumericValues(ByVal regkey As RegistryKey)
        SearchNumericValuesRecursive(regkey, AppState.FilterKeyNames(regkey.Name))
    End Sub

    Private Sub SearchNumericValuesRecursive(ByVal regkey As RegistryKey, ByVal boolIsBackup As Boolean)
        If boolIsBackup = True Then
            If Helpers.IsRegSectionExcluded(AppState.MatchedKeyNames, regkey.Name) = True Then
                Exit Sub
            End If
        End If
        Dim strTemp As String
        Dim regValueKind As RegistryValueKind
        Dim ulValue As UInt32
        Dim qwValue As UInt64
        For Each strTemp In regkey.GetValueNames()
            regValueKind = regkey.GetValueKind(strTemp)
            If (AppState.SearchDwordValues AndAlso (regValueKind = RegistryValueKind.DWord)) Then
                ' DWORD data comes back as a signed Integer; Helpers.ConvertToDwordValue turns it
                ' unsigned before it is compared with DwordSearchValue.
                ulValue = Helpers.ConvertToDwordValue(CInt(regkey.GetValue(strTemp)))
                If ulValue = AppState.DwordSearchValue Then
                    AddValueResult(regkey.Name, strTemp, regValueKind, ulValue)
                End If
            ElseIf (AppState.SearchQwordValues AndAlso (regValueKind = RegistryValueKind.QWord)) Then
                ' QWORD data is handled the same way, from Long to an unsigned 64-bit value.
                qwValue = Helpers.ConvertToQwordValue(CLng(regkey.GetValue(strTemp)))
                If qwValue = AppState.QwordSearchValue Then
                    AddValueResult(regkey.Name, strTemp, regValueKind, qwValue)
                End If
            End If
        Next

        If AppState.SearchSubKeys Then
            For Each strTemp In regkey.GetSubKeyNames()
                Try
                    Using subkey As RegistryKey = regkey.OpenSubKey(strTemp)
                        SearchNumericValuesRecursive(subkey, boolIsBackup)
                    End Using
                Catch
                End Try
            Next strTemp
        End If
    End Sub

    Private Sub SearchBinaryValues(ByVal regkey As RegistryKey)
        SearchBinaryValuesRecursive(regkey, AppState.FilterKeyNames(regkey.Name))
    End Sub

    ''' <summary>
    ''' Only REG_BINARY values are examined, and AppState.ContainsSearchBytes decides whether one
    ''' matches. Exclusion and recursion work as in SearchKey.
    ''' </summary>
    Private Sub SearchBinaryValuesRecursive(ByVal regkey As RegistryKey, ByVal boolIsBackup As Boolean)
        If boolIsBackup = True Then
            If Helpers.IsRegSectionExcluded(AppState.MatchedKeyNames, regkey.Name) = True Then
                Exit Sub
            End If
        End If
        Dim strTemp As String
        Dim regValueKind As RegistryValueKind
        Dim bytearray As Byte()

        For Each strTemp In regkey.GetValueNames()
            regValueKind = regkey.GetValueKind(strTemp)

            If (regValueKind = RegistryValueKind.Binary) Then
                bytearray = CType(regkey.GetValue(strTemp), Byte())
                If AppState.ContainsSearchBytes(bytearray) Then
                    AddValueResult(regkey.Name, strTemp, regValueKind, bytearray)
                End If
            End If
        Next

        If AppState.SearchSubKeys Then
            For Each strTemp In regkey.GetSubKeyNames()
                Try
                    Using subkey As RegistryKey = regkey.OpenSubKey(strTemp)
                        SearchBinaryValuesRecursive(subkey, boolIsBackup)
                    End Using
                Catch
                End Try
            Next strTemp
        End If
    End Sub

    ''' <summary>
    ''' Builds a key row whose EntryTag has kind Key, an empty value name and NewName set to the
    ''' key's own name. Blank sub-items keep five columns, aligned with value rows.
    ''' </summary>
    Private Sub AddKeyResult(ByVal strPath As String, ByVal strKey As String)
        Dim entryTag As New EntryTag(EditKind.Key, strPath, String.Empty, RegistryValueKind.Unknown, Nothing)
        entryTag.NewName = strKey
        Dim item As New ListViewItem
        item.Text = Me.ItemLabels(0)
        item.SubItems.Add(strPath)
        item.SubItems.Add(String.Empty)
        item.SubItems.Add(String.Empty)
        item.SubItems.Add(String.Empty)

        item.ImageIndex = 0
        item.Tag = entryTag
        ' Rows start checked, so a replace run includes every hit unless the user unchecks it.
        item.Checked = True

        Me.SearchResultsListView.Items.Add(item)
        ' During the search the label shows only the running total; CompleteSearch adds the
        ' checked count.
        Me.ResultsCountLabel.Text = CStr(Me.SearchResultsListView.Items.Count)
    End Sub

    ''' <summary>
    ''' Builds a value-name row: the value name goes in column 2, and the kind and data columns stay
    ''' blank.
    ''' </summary>
    Private Sub AddValueNameResult(ByVal strPath As String, ByVal strName As String)
        Dim entryTag As New EntryTag(EditKind.ValueName, strPath, strName, RegistryValueKind.Unknown, Nothing)
        Dim item As New ListViewItem
        item.Text = Me.ItemLabels(1)
        item.SubItems.Add(strPath)
        item.SubItems.Add(strName)
        item.SubItems.Add(String.Empty)
        item.SubItems.Add(String.Empty)

        item.ImageIndex = 1
        item.Tag = entryTag
        item.Checked = True

        Me.SearchResultsListView.Items.Add(item)
        Me.ResultsCountLabel.Text = CStr(Me.SearchResultsListView.Items.Count)
    End Sub

    ''' <summary>
    ''' Builds a data row: column 3 holds the value kind's name and column 4 the text produced by
    ''' EntryTag.DataText.
    ''' </summary>
    Private Sub AddValueResult(ByVal strPath As String, ByVal strName As String, ByVal valueKind As RegistryValueKind, ByVal objectValue As Object)
        Dim entryTag As New EntryTag(EditKind.ValueData, strPath, strName, valueKind, objectValue)
        Dim item As New ListViewItem
        item.Text = Me.ItemLabels(2)
        item.SubItems.Add(strPath)
        item.SubItems.Add(strName)
        item.SubItems.Add(valueKind.ToString())
        item.SubItems.Add(entryTag.DataText)

        ' Text-search hits get icon 2; numeric and binary hits share icon 3.
        Select Case AppState.SearchScope
            Case SearchScope.Keys
                item.ImageIndex = 2
            Case SearchScope.ValueNames, _
             SearchScope.ValueContents
                item.ImageIndex = 3
        End Select
        item.Tag = entryTag
        item.Checked = True
        Me.SearchResultsListView.Items.Add(item)
        Me.ResultsCountLabel.Text = CStr(Me.SearchResultsListView.Items.Count)
    End Sub

    Private Sub OnCreateBackupChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me._backupEnabled = Me.CreateBackupCheckBox.Checked
    End Sub

    ''' <summary>
    ''' Rebuilds the list from every .reg file in the backup folder; a missing folder leaves it
    ''' empty. Each row shows the file name plus the third, fourth and fifth lines of the file. A
    ''' file that cannot be read is left out.
    ''' </summary>
    Private Sub LoadBackupList()
        Me.BackupsListView.Items.Clear()
        If Not Directory.Exists(Me._backupFolder) Then
            Exit Sub
        End If

        Dim item As ListViewItem
        Dim reader As StreamReader
        For Each strFile As String In Directory.GetFiles(Me._backupFolder, "*.reg")
            Try
                item = New ListViewItem(Path.GetFileName(strFile))
                reader = New StreamReader(strFile)
                reader.ReadLine()
                reader.ReadLine()
                item.SubItems.Add(reader.ReadLine())
                item.SubItems.Add(reader.ReadLine())
                item.SubItems.Add(reader.ReadLine())
                reader.Close()
                item.ImageKey = "Reg"
                Me.BackupsListView.Items.Add(item)
            Catch
            End Try
        Next strFile
    End Sub

    Private Sub OnDeleteBackupClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim itemtemp As ListViewItem
        For Each itemtemp In Me.BackupsListView.SelectedItems
            Try
                ' The row is removed only after the file is deleted, so a failed delete keeps it
                ' listed.
                File.Delete(Me._backupFolder & "\" & itemtemp.Text)
                itemtemp.Remove()
            Catch
            End Try
        Next
    End Sub

    Private Sub OnRestoreClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' Restoring is offered only to an administrator, and the imports run through
        ' ProgressDialog on a separate thread.
        If Helpers.CheckIfUserIsAdministrator() = True Then
            ProgressDialog.RunEverythingThroughThread(AddressOf RunRegImport, False)
        End If
    End Sub

    Private Sub RunRegImport()
        Dim itemtemp As ListViewItem
        For Each itemtemp In Me.BackupsListView.SelectedItems
            Try
                ' Waits for each reg.exe import to finish before starting the next, with its
                ' window hidden. The path is quoted so folders with spaces work.
                Shell("reg.exe import """ & Me._backupFolder & "\" & itemtemp.Text & """", AppWinStyle.Hide, True)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Next
    End Sub

    Private Sub OnReplaceClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' Read before the thread starts, because ApplyReplacementToItem decides which existing
        ' entries cover a new item from it.
        AppState.DeleteKeysOnly = Me.KeysOnlyCheckBox.Checked

        Me.ReplaceListView.Items.Clear()
        Me.ReplaceListView.UseWaitCursor = True
        Me.ReplaceListView.BeginUpdate()
        Me._progressDialog = New ProgressDialog
        ' The bar maximum equals the checked result count; RunReplace advances it once per item.
        Me._progressDialog.GetProgressBar().Maximum = Me.SearchResultsListView.CheckedItems.Count
        Me._progressDialog.Text = Helpers.GetMessage(ErrorKind.PleaseWait)
        Me._replaceThread = New Threading.Thread(AddressOf RunReplace)
        Me._progressDialog.InitializeProgressForm(ProgressDialog.ProgressDialogAction.RunThread, Me._replaceThread, AddressOf CompleteReplace)
    End Sub

    Private Sub RunReplace()
        Dim itemtemp As ListViewItem
        ' Each checked search result goes through ApplyReplacementToItem in list order.
        For Each itemtemp In Me.SearchResultsListView.CheckedItems
            ApplyReplacementToItem(itemtemp)
            Me._progressDialog.GetProgressBar().Value += 1
            Me.ReplaceCountLabel.Text = CStr(Me.ReplaceListView.Items.Count)
        Next
        CompleteReplace()
    End Sub

    Private Sub CompleteReplace()
        Me.ReplaceListView.UseWaitCursor = False
        Me.ReplaceListView.EndUpdate()
        Me.ReplaceCountLabel.Text = CStr(Me.ReplaceListView.Items.Count & AppPaths.CountSeparator & Me.ReplaceListView.Items.Count)
    End Sub

    ''' <summary>
    ''' Adds a result to ReplaceListView unless an entry already there covers it. An entry covers it
    ''' when IsSubPath(that entry's path, this path) holds and the entry counts: every entry counts
    ''' when DeleteKeysOnly is on, otherwise only Key entries. A new Key entry also removes every
    ''' listed entry for which IsSubPath(its path, their path) holds.
    ''' </summary>
    Private Sub ApplyReplacementToItem(ByVal itemNew As ListViewItem)
        Dim regTagReplace As EntryTag = CType(itemNew.Tag, EntryTag)
        Dim strReplacePath As String = regTagReplace.KeyPath
        Dim iLoop As Integer
        Dim regtag As EntryTag
        For iLoop = 0 To Me.ReplaceListView.Items.Count - 1
            regtag = CType(Me.ReplaceListView.Items(iLoop).Tag, EntryTag)
            If (AppState.DeleteKeysOnly OrElse (regtag.Kind = EditKind.Key)) Then
                If IsSubPath(regtag.KeyPath, strReplacePath) Then
                    Exit Sub
                End If
            End If
        Next iLoop

        If regTagReplace.Kind = EditKind.Key Then
            Dim regtag2 As EntryTag
            ' Walks backwards so RemoveAt does not shift entries that are still to be checked.
            For iLoop = Me.ReplaceListView.Items.Count - 1 To 0 Step -1
                regtag2 = CType(Me.ReplaceListView.Items(iLoop).Tag, EntryTag)
                If IsSubPath(strReplacePath, regtag2.KeyPath) Then
                    Me.ReplaceListView.Items.RemoveAt(iLoop)
                End If
            Next iLoop
            ' A clone is added because a ListViewItem can belong to only one ListView, and the
            ' original stays in the search results.
            Me.ReplaceListView.Items.Add(itemNew.Clone())
        Else
            Me.ReplaceListView.Items.Add(itemNew.Clone())
        End If
    End Sub

    Private Sub OnDeleteItemsClicked(ByVal sender As Object, ByVal e As EventArgs)
        Me._errorProvider.Clear()
        ' At least one entry must be checked, and the confirmation defaults to Cancel.
        If Me.ReplaceListView.CheckedItems.Count = 0 Then
            Me._errorProvider.InvokeValidationError(Me.ReplaceListView, ErrorKind.NothingChecked)
            Exit Sub
        End If
        If MessageBox.Show(AppPaths.GetConfirmTexts()(4), "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
            Exit Sub
        End If
        Me._progressDialog = New ProgressDialog
        Me._progressDialog.GetProgressBar().Maximum = Me.ReplaceListView.CheckedItems.Count
        Me._progressDialog.Text = Helpers.GetMessage(ErrorKind.PleaseWait)
        ' RemoveCheckedItems runs on a new thread under the progress dialog, and FinishListUpdate
        ' runs when it completes; the bar maximum is the checked count.
        Me._progressDialog.InitializeProgressForm(ProgressDialog.ProgressDialogAction.RunThread, New Threading.Thread(AddressOf RemoveCheckedItems), AddressOf FinishListUpdate)
    End Sub

End Class
