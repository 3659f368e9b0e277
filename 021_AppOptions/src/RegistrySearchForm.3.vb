' Drives the search, review and apply stages of a registry search-and-replace form, along with the
' backup files written around changes. A search click copies the option controls into the shared
' SearchEngine, then walks each selected tree root on a BackgroundTask. Each root is scanned by
' one of three recursive scanners (text, DWORD/QWORD or binary), chosen by SearchEngine.Mode, and
' every hit becomes a checked MainListView row whose Tag is an ItemTag describing the change.
' Checked rows are then copied into ThirdListView, dropping rows already covered by a listed key
' deletion, and applying them calls ItemTag.Revert on each, optionally recording into a LogWriter
' that is saved as a timestamped .reg file. Saved backups are listed from their header lines and
' can be deleted or re-imported through reg.exe.
Imports System.IO
Imports Microsoft.Win32
Imports c
Imports c.c
Imports c.d.c

Partial Friend NotInheritable Class RegistrySearchForm
    Inherits BaseForm
    Implements IMenuVisitor

    ''' <summary>
    ''' Runs on double-click, not on a selection change, and only when exactly one row is selected.
    ''' Column 1 holds the key path and column 2 the value name, which is empty for key rows, as
    ''' laid out by the Add*Result methods below.
    ''' </summary>
    Private Sub OnResultSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MainListView.DoubleClick, SecondListView.DoubleClick, ThirdListView.DoubleClick
        Dim lv As ListView = CType(sender, ListView)
        If lv.SelectedItems.Count = 1 Then
            Dim ls As ListViewItem = lv.SelectedItems(0)
            RegistryHelper.JumpRegedit(ls.SubItems(1).Text, ls.SubItems(2).Text)
        End If
    End Sub

#Region " Check List View "

    Private Sub UpdateSearchCountsOnCheck(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles MainListView.ItemChecked
        ' Every result is added already checked, so each addition raises this event. While the
        ' search thread runs, the per-item recount is skipped, and StartSearch writes the final
        ' totals itself.
        If SearchThread IsNot Nothing AndAlso SearchThread.IsAlive Then Exit Sub
        If ControlHelper.CheckStateChanged(e.Item) Then ' Checked 유무에 따라 목록 수가 변할 경우에만
            FindCountLabel.Text = MainListView.Items.Count & vbCrLf & MainListView.CheckedItems.Count
        End If
    End Sub

    ''' <summary>
    ''' Delete works in the main results, the pending-changes list and the ignored-key list, but not
    ''' in the second list.
    ''' </summary>
    Private Sub HandleDeleteKeyPressed(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles MainListView.PreviewKeyDown, ThirdListView.PreviewKeyDown, IgnoredKeyListView.PreviewKeyDown
        If e.KeyCode = Keys.Delete Then RemoveSelectedItems(CType(sender, ListView))
    End Sub

    ''' <summary>
    ''' Removes the list's selected rows; from the ignored keys, also from what the search skips.
    ''' </summary>
    Private Sub RemoveSelectedItems(ByVal list As ListView)
        ' The selection is copied to an array first, because removing an item changes
        ' SelectedItems while it is being enumerated.
        For Each li As ListViewItem In list.SelectedItems.Cast(Of ListViewItem).ToArray()
            li.Remove()
        Next
        ' The remaining ignored paths are re-read into SearchEngine.AllNames so that the next scan
        ' sees the removal.
        If list Is IgnoredKeyListView Then SearchEngine.AllNames = ListViewHelper.GetItemTexts(IgnoredKeyListView)
    End Sub

#End Region

#Region " Replace "

    Private Sub SyncSearchHexadecimal(ByVal sender As Object, ByVal e As EventArgs) Handles HexCheckBox.CheckedChanged
        ' NumericUpDown.Hexadecimal only changes how the number is shown and typed; the stored
        ' Decimal value stays the same.
        DepthUpDown.Hexadecimal = HexCheckBox.Checked
    End Sub

    Private Sub SyncReplaceHexadecimal(ByVal sender As Object, ByVal e As EventArgs) Handles HexReplaceCheckBox.CheckedChanged
        ReplaceNumberUpDown.Hexadecimal = HexReplaceCheckBox.Checked
    End Sub

    Private Sub ShowSelectedTab(ByVal sender As Object, ByVal e As EventArgs) Handles FindKeyWarningButton.Click, ReplaceKeyWarningButton.Click
        ' Both warning buttons lead to the same tab.
        HostedContentView.SelectedTab = FifthTabPage
    End Sub

#End Region

    Private Sub ApplyFirstCheckOption(ByVal sender As Object, ByVal e As EventArgs) Handles OverrideKeyCheckBox.CheckedChanged
        ' Unlike most options, this one is pushed to SearchEngine as soon as the box changes, not
        ' in ValidateAndLoadOptions.
        SearchEngine.CreateMissingKeys = OverrideKeyCheckBox.Checked
    End Sub

    Private Sub ApplySecondCheckOption(ByVal sender As Object, ByVal e As EventArgs) Handles OverrideValueCheckBox.CheckedChanged
        SearchEngine.CreateMissingValues = OverrideValueCheckBox.Checked
    End Sub

    Private Sub ResetResultsView(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveIgnoredKeyButton.Click
        ' This goes through RemoveSelectedItems so that SearchEngine.AllNames is refreshed along
        ' with the list.
        RemoveSelectedItems(IgnoredKeyListView)
    End Sub

    Private Sub AddSearchValueItem(ByVal sender As Object, ByVal e As EventArgs) Handles AddIgnoredKeyButton.Click
        ErrorIndicator.Clear()
        If IgnoredKeyTextBox.TextLength = 0 Then
            ErrorIndicator.ShowError(IgnoredKeyTextBox, ErrorKind.Empty)
        Else
            ' The typed path is stored as returned by RegistryHelper.ExpandHiveName, and the full
            ' list is then copied back into SearchEngine.AllNames, so list and engine stay in
            ' step.
            IgnoredKeyListView.Items.Add(RegistryHelper.ExpandHiveName(IgnoredKeyTextBox.Text)).ImageIndex = 0
            SearchEngine.AllNames = ListViewHelper.GetItemTexts(IgnoredKeyListView)
        End If
    End Sub

#Region " 백업 "

    ''' <summary>
    ''' LoadBackupList skips the first two lines of a backup file (the .reg signature that
    ''' LogWriter.Save writes first, and the title) and shows the next three: the timestamp, the
    ''' Search line and the Replace/Delete line. Adding or reordering header lines changes what the
    ''' backup list shows.
    ''' </summary>
    Private Sub _MakeBackupHeader(ByVal r As LogWriter, ByVal bReplaceDelete As Boolean)
        r.AddLine("WellaLor - Registry Search & Replace / Delete - Backup")
        r.AddLine(Date.Now.ToString)
        ' The Search line shows whichever value the chosen scanner compares. In Wildcard mode
        ' ReplaceInData is the DWORD switch, so the DWORD target is shown when it is set and the
        ' QWORD target otherwise.
        Select Case SearchEngine.Mode
            Case SearchMode.Plain
                r.AddLine("Search : " & SearchEngine.SearchPattern)
            Case SearchMode.Wildcard
                If SearchEngine.ReplaceInData Then
                    r.AddLine("Search : " & SearchEngine.FindDword)
                Else
                    r.AddLine("Search : " & SearchEngine.FindQword)
                End If
            Case SearchMode.Regex
                r.AddLine("Search : " & SearchEngine.FindText)
        End Select
        ' Called with False from ProcessCheckedItems, so deletion backups carry the Delete line in
        ' the slot LoadBackupList shows as the fifth column.
        If bReplaceDelete Then
            Select Case SearchEngine.Mode
                Case SearchMode.Plain : r.AddLine("Replace : " & SearchEngine.ReplacePattern)
                Case SearchMode.Wildcard
                    If SearchEngine.ReplaceInData Then
                        r.AddLine("Replace : " & SearchEngine.ReplaceDword)
                    Else
                        r.AddLine("Replace : " & SearchEngine.ReplaceQword)
                    End If
                Case SearchMode.Regex : r.AddLine("Replace : " & SearchEngine.ReplaceWith)
            End Select
        Else
            r.AddLine("Delete")
        End If
        r.AddLine(Nothing)
    End Sub

    Private Sub _MakeBackup(ByVal r As LogWriter)
        ' The file name comes from the timestamp, and the list is reloaded right after saving so
        ' the new backup appears without reopening the form.
        r.Save(BackupFolder & "\" & ControlHelper.GetTimeStamp(True) & ".reg")
        LoadBackupList()
    End Sub

#End Region

#Region " 검색 "

    Private Sub StartSearch(ByVal sender As Object, ByVal e As EventArgs) Handles StartSearchButton.Click
        ErrorIndicator.Clear()
        ' The options are loaded into SearchEngine and checked before anything is cleared, so a
        ' rejected search leaves the previous results on screen.
        If Not ValidateAndLoadOptions() Then
            MessageBox.Show(MessageTexts(0), "!", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return
        End If
        MainListView.Items.Clear()
        SecondListView.Items.Clear()
        ThirdListView.Items.Clear()
        FindCountLabel.Text = "#"
        MainListView.UseWaitCursor = True
        ' EndUpdate and the final two-line count below read the list after Run. They show the full
        ' result only because WaitForCompletion makes Run wait for SearchRegistryKeys.
        MainListView.BeginUpdate()
        Dim mt As New BackgroundTask With {.WaitForCompletion = True, .IsBackground = True}
        mt.SetWork(AddressOf SearchRegistryKeys)
        mt.Run()
        MainListView.EndUpdate()
        MainListView.UseWaitCursor = False
        FindCountLabel.Text = MainListView.Items.Count & vbCrLf & MainListView.CheckedItems.Count
    End Sub

    Private Sub SearchRegistryKeys(ByVal sender As Object, ByVal e As EventArgs)
        For Each t As TreeNode In RootNodes
            Dim r As RegistryKey = Nothing
            ' Top-level nodes carry their open RegistryKey in Tag and are not closed here. Nested
            ' nodes are opened read-only from their tree path and closed after the scan. A node
            ' whose key cannot be opened leaves r as Nothing and is skipped.
            If t.Parent Is Nothing Then
                r = CType(t.Tag, RegistryKey)
            Else
                Try : r = RegistryHelper.OpenKeyWithAccess(t.FullPath, False) : Catch : End Try
            End If

            If r IsNot Nothing Then
                Select Case SearchEngine.Mode
                    ' Only the text scanner takes a display path. It starts as the node's text
                    ' and, on recursion, becomes each subkey's own name rather than its full path.
                    Case SearchMode.Plain : ScanRegistryKey(r, t.Text)
                    Case SearchMode.Wildcard : ScanNumericValues(r)
                    Case SearchMode.Regex : ScanBinaryValues(r)
                End Select
                If t.Parent IsNot Nothing Then r.Close()
            End If
        Next
    End Sub

    Private Function ValidateAndLoadOptions() As Boolean
        SearchEngine.Mode = SearchEngine.Mode
        SearchEngine.IncludeValueNames = SeventhCheckBox.Checked
        SearchEngine.SearchKeys = EighthCheckBox.Checked
        SearchEngine.SearchValueNames = NinthCheckBox.Checked
        SearchEngine.IgnoreCase = Not TenthCheckBox.Checked
        SearchEngine.ExactMatch = MatchWholeCheckBox.Checked

        ' The two pattern kinds exclude each other: index 0 turns on like-matching, index 1 turns
        ' on regex, and any other index or an unticked box leaves both off.
        SearchEngine.UseLikePattern = TwelfthCheckBox.Checked AndAlso SecondaryComboBox.SelectedIndex = 0
        SearchEngine.UseRegex = TwelfthCheckBox.Checked AndAlso SecondaryComboBox.SelectedIndex = 1

        SearchEngine.SearchData = FirstCheckBox.Checked
        SearchEngine.ReplaceInKeys = SecondCheckBox.Checked
        SearchEngine.ReplaceInValueNames = ThirdCheckBox.Checked
        SearchEngine.ReplaceInData = FifthCheckBox.Checked
        SearchEngine.Recursive = IncludeSubKeysCheck.Checked
        SearchEngine.SkipErrors = IgnoreCaseCheck.Checked

        Select Case SearchEngine.Mode
            Case SearchMode.Plain
                If FindStringTextBox.TextLength = 0 Then
                    ErrorIndicator.ShowError(FindStringTextBox, ErrorKind.Empty)
                    Return False
                Else
                    SearchEngine.SearchPattern = FindStringTextBox.Text
                    ' A lower-case copy is kept next to the pattern, for use in case-insensitive
                    ' comparisons.
                    SearchEngine.LowerSearchPattern = SearchEngine.SearchPattern.ToLower
                End If

                ' VB's And binds tighter than Or, so this passes when key names or value names are
                ' searched, or when data search is on together with at least one of the String,
                ' ExpandString or MultiString kinds. For example, data search with no kind ticked
                ' fails.
                If Not (SearchEngine.IncludeValueNames Or SearchEngine.SearchKeys Or SearchEngine.SearchValueNames And (SearchEngine.SearchData Or SearchEngine.ReplaceInKeys Or SearchEngine.ReplaceInValueNames)) Then
                    ErrorIndicator.ShowError(PrimaryHeaderGroup, ErrorKind.NothingSelected)
                    Return False
                End If
            Case SearchMode.Regex
                If Not (SearchEngine.SearchValueNames And SearchEngine.SkipErrors) Then
                    ErrorIndicator.ShowError(PrimaryHeaderGroup, ErrorKind.NothingSelected)
                    Return False
                End If

                Try
                    ' The byte list is normalised and written back to the box: trimming commas and
                    ' spaces from the ends, then removing inner spaces, turns " 0a, ,ff , " into
                    ' "0a,,ff" before the comma runs go to CollapseRepeats.
                    PrimaryTextBox.Text = TextUtils.CollapseRepeats(PrimaryTextBox.Text.Trim(", ".ToCharArray).Replace(" ", ""), ","c)
                    SearchEngine.FindText = PrimaryTextBox.Text
                    Dim bl As New List(Of Byte)
                    For Each bt As String In ControlHelper.SplitText(PrimaryTextBox.Text, ","c)
                        ' Each token is parsed as hexadecimal. A non-hex token, or one above ff
                        ' such as "1ff", throws, and the Catch below marks the box Invalid.
                        bl.Add(Convert.ToByte(bt, 16))
                    Next
                    If bl.Count = 0 Then
                        ErrorIndicator.ShowError(PrimaryTextBox, ErrorKind.Empty)
                        Return False
                    Else
                        SearchEngine.FindBinary = bl.ToArray
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.ToString)
                    ErrorIndicator.ShowError(PrimaryTextBox, ErrorKind.Invalid)
                    Return False
                End Try
            Case SearchMode.Wildcard
                ' ReplaceInData enables the DWORD comparison and Recursive the QWORD one in
                ' ScanNumericValuesTree. Value-data search plus at least one of the two is
                ' required.
                If Not (SearchEngine.SearchValueNames And (SearchEngine.ReplaceInData Or SearchEngine.Recursive)) Then
                    ErrorIndicator.ShowError(PrimaryHeaderGroup, ErrorKind.NothingSelected)
                    Return False
                End If

                Dim n As Decimal = DepthUpDown.Value ' 32비트 값으로만 변환 가능할 경우에만
                ' A value above the DWORD range cannot match a DWORD. For example, 4294967296
                ' unticks the DWORD option, leaves a QWORD-only search, and is rejected if QWORD
                ' is not ticked either.
                If n <= UInt32.MaxValue Then
                    SearchEngine.FindDword = Convert.ToUInt32(n)
                Else
                    FifthCheckBox.Checked = False
                    SearchEngine.ReplaceInData = False
                    If Not (SearchEngine.SearchValueNames And (SearchEngine.ReplaceInData Or SearchEngine.Recursive)) Then
                        ErrorIndicator.ShowError(PrimaryHeaderGroup, ErrorKind.NothingSelected)
                        Return False
                    End If
                End If

                ' The QWORD target is set on every Wildcard search, whether or not the DWORD
                ' target was set.
                SearchEngine.FindQword = Convert.ToUInt64(n)
        End Select

        ' This check comes after the mode checks, so an empty selection is reported only once the
        ' search options pass.
        If RootNodes.Count = 0 Then
            ErrorIndicator.ShowError(CheckableTreeView, ErrorKind.NothingSelected)
            Return False
        End If

        Return True
    End Function

    Private Sub ScanRegistryKey(ByVal r As RegistryKey, ByVal sPath As String)
        ' FilterNames is evaluated once on the root key's name, and the result is passed unchanged
        ' through the whole recursion.
        ScanRegistryKeyTree(r, sPath, SearchEngine.FilterNames(r.Name))
    End Sub

    Private Sub ScanRegistryKeyTree(ByVal r As RegistryKey, ByVal sKeyPath As String, ByVal bSkipCheck As Boolean)
        ' The test runs before any value or subkey is read, so an excluded key's entire subtree is
        ' skipped.
        If bSkipCheck AndAlso ControlHelper.ContainsPath(SearchEngine.MatchedNames, r.Name) Then Exit Sub ' Folder Except Check

        Dim sChanged As String

        ' Key results are matched against the short display path but recorded with the key's full
        ' registry name.
        If SearchEngine.IncludeValueNames AndAlso SearchEngine.MatchesText(sKeyPath) Then
            AddKeyResult(r.Name, sKeyPath)
        End If

        If SearchEngine.SearchKeys Then
            For Each vn As String In r.GetValueNames
                sChanged = vn
                If SearchEngine.MatchesText(sChanged) Then
                    AddValueResult(r.Name, sChanged)
                End If
            Next
        End If

        If SearchEngine.SearchValueNames Then
            Dim vk As RegistryValueKind, sv As String, esv As String, msv() As String, f As Boolean
            For Each vn As String In r.GetValueNames
                vk = r.GetValueKind(vn)
                ' Each value is tested only against the switch for its own kind: String uses
                ' SearchData, ExpandString uses ReplaceInKeys and MultiString uses
                ' ReplaceInValueNames. Other kinds are ignored, and so are empty data.
                If SearchEngine.SearchData AndAlso vk = RegistryValueKind.String Then
                    sv = CType(r.GetValue(vn), String)
                    If sv IsNot Nothing AndAlso sv.Length > 0 Then
                        If SearchEngine.MatchesText(sv) Then
                            AddDataResult(r.Name, vn, vk, sv)
                        End If
                    End If
                ElseIf SearchEngine.ReplaceInKeys AndAlso vk = RegistryValueKind.ExpandString Then
                    ' Reading without expansion matches and records the raw text with its %NAME%
                    ' references intact, which is the form the value is stored in.
                    esv = CType(r.GetValue(vn, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames), String)
                    If esv IsNot Nothing AndAlso esv.Length > 0 Then
                        If SearchEngine.MatchesText(esv) Then
                            AddDataResult(r.Name, vn, vk, esv)
                        End If
                    End If
                ElseIf SearchEngine.ReplaceInValueNames AndAlso vk = RegistryValueKind.MultiString Then
                    msv = CType(r.GetValue(vn), String())
                    If msv IsNot Nothing AndAlso msv.Length > 0 Then
                        f = False
                        ' One matching string is enough, and the whole array is recorded as the
                        ' result's data.
                        For Each ss As String In msv
                            If SearchEngine.MatchesText(ss) Then
                                f = True
                                Exit For
                            End If
                        Next
                        If f Then
                            AddDataResult(r.Name, vn, vk, msv)
                        End If
                    End If
                End If
            Next
        End If

        ' Each subkey is disposed by Using. Any exception inside a subtree, including a subkey
        ' that cannot be opened, ends that branch only, and the loop moves on to the next sibling.
        If SearchEngine.IncludeKeys Then
            For Each skn As String In r.GetSubKeyNames
                Try
                    Using sk As RegistryKey = r.OpenSubKey(skn)
                        ScanRegistryKeyTree(sk, skn, bSkipCheck)
                    End Using
                Catch
                End Try
            Next
        End If
    End Sub

    Private Sub ScanNumericValues(ByVal r As RegistryKey)
        ScanNumericValuesTree(r, SearchEngine.FilterNames(r.Name))
    End Sub

    Private Sub ScanNumericValuesTree(ByVal r As RegistryKey, ByVal bSkipCheck As Boolean)
        If bSkipCheck AndAlso ControlHelper.ContainsPath(SearchEngine.MatchedNames, r.Name) Then Exit Sub ' Folder Except Check

        Dim vk As RegistryValueKind
        For Each vn As String In r.GetValueNames
            vk = r.GetValueKind(vn)
            If SearchEngine.ReplaceInData AndAlso vk = RegistryValueKind.DWord Then
                ' The registry returns a DWORD as Int32. It goes through ByteConverter.ToUnsigned
                ' before being compared with the UInt32 target, and QWORDs are handled the same
                ' way with Int64.
                Dim u As UInt32 = ByteConverter.ToUnsigned(CType(r.GetValue(vn), Int32))
                If u = SearchEngine.FindDword Then
                    AddDataResult(r.Name, vn, vk, u)
                End If
            ElseIf SearchEngine.Recursive AndAlso vk = RegistryValueKind.QWord Then
                Dim u As UInt64 = ByteConverter.ToUnsigned(CType(r.GetValue(vn), Int64))
                If u = SearchEngine.FindQword Then
                    AddDataResult(r.Name, vn, vk, u)
                End If
            End If
        Next

        ' The recursion and its error handling mirror ScanRegistryKeyTree.
        If SearchEngine.IncludeKeys Then
            For Each skn As String In r.GetSubKeyNames
                Try
                    Using sk As RegistryKey = r.OpenSubKey(skn)
                        ScanNumericValuesTree(sk, bSkipCheck)
                    End Using
                Catch
                End Try
            Next
        End If
    End Sub

    Private Sub ScanBinaryValues(ByVal r As RegistryKey)
        ScanBinaryValuesTree(r, SearchEngine.FilterNames(r.Name))
    End Sub

    Private Sub ScanBinaryValuesTree(ByVal r As RegistryKey, ByVal bSkipCheck As Boolean)
        If bSkipCheck AndAlso ControlHelper.ContainsPath(SearchEngine.MatchedNames, r.Name) Then Exit Sub ' Folder Except Check

        Dim vk As RegistryValueKind
        For Each vn As String In r.GetValueNames
            vk = r.GetValueKind(vn)
            If vk = RegistryValueKind.Binary Then
                Dim vv() As Byte = CType(r.GetValue(vn), Byte())
                ' Only REG_BINARY values are checked, and the matching value is recorded with its
                ' full byte array.
                If SearchEngine.ContainsBytes(vv) Then
                    Dim s As New System.Text.StringBuilder
                    For Each v As Byte In vv
                        s.Append(v.ToString("x") & ",")
                    Next
                    AddDataResult(r.Name, vn, vk, vv)
                End If
            End If
        Next

        If SearchEngine.IncludeKeys Then
            For Each skn As String In r.GetSubKeyNames
                Try
                    Using sk As RegistryKey = r.OpenSubKey(skn)
                        ScanBinaryValuesTree(sk, bSkipCheck)
                    End Using
                Catch
                End Try
            Next
        End If
    End Sub

#End Region

#Region " 검색 > 결과 "

#Region " 단순 검색 "

    Private Sub AddKeyResult(ByVal sKeyPath As String, ByVal fn As String)
        ' A key hit is recorded as a key deletion, with no value name or data. NewName keeps the
        ' display path that matched.
        Dim da As New ItemTag(ChangeKind.DeleteKey, sKeyPath, "", RegistryValueKind.Unknown, Nothing)
        da.NewName = fn

        Dim li As New ListViewItem
        ' Columns are fixed: label, key path, value name, kind, data. OnResultSelectionChanged and
        ' the backup copy both rely on this order.
        li.Text = FontNames(0)
        li.SubItems.Add(sKeyPath)
        li.SubItems.Add("")
        li.SubItems.Add("")
        li.SubItems.Add("")

        li.ImageIndex = 0

        li.Tag = da
        li.Checked = True

        MainListView.Items.Add(li)
        ' During a scan the label shows only the running count; StartSearch replaces it with the
        ' two-line total and checked count afterwards.
        FindCountLabel.Text = MainListView.Items.Count
    End Sub

    Private Sub AddValueResult(ByVal sKeyPath As String, ByVal vn As String)
        ' A value-name hit is recorded as a value deletion, with unknown kind and no data.
        Dim dv As New ItemTag(ChangeKind.DeleteValue, sKeyPath, vn, RegistryValueKind.Unknown, Nothing)

        Dim li As New ListViewItem
        li.Text = FontNames(1)
        li.SubItems.Add(sKeyPath)
        li.SubItems.Add(vn)
        li.SubItems.Add("")
        li.SubItems.Add("")

        li.ImageIndex = 1

        li.Tag = dv
        li.Checked = True

        MainListView.Items.Add(li)
        FindCountLabel.Text = MainListView.Items.Count
    End Sub

    Private Sub AddDataResult(ByVal sKeyPath As String, ByVal vn As String, ByVal vk As RegistryValueKind, ByVal sv As Object)
        ' A data hit keeps the value's kind and its current data in the ItemTag, and the data
        ' column shows ItemTag.DataText.
        Dim dv As New ItemTag(ChangeKind.SetValue, sKeyPath, vn, vk, sv)

        Dim li As New ListViewItem
        li.Text = FontNames(2)
        li.SubItems.Add(sKeyPath)
        li.SubItems.Add(vn)
        li.SubItems.Add(vk.ToString)
        li.SubItems.Add(dv.DataText)

        Select Case SearchEngine.Mode
            ' Text-search data hits get image 2, and numeric or binary hits share image 3.
            Case SearchMode.Plain : li.ImageIndex = 2
            Case SearchMode.Wildcard, SearchMode.Regex : li.ImageIndex = 3
        End Select

        li.Tag = dv
        li.Checked = True

        MainListView.Items.Add(li)
        FindCountLabel.Text = MainListView.Items.Count
    End Sub

#End Region

#End Region

#Region " 백업파일 "

    Private Sub ToggleBackupEnabled(ByVal sender As Object, ByVal e As EventArgs) Handles FourteenthCheckBox.CheckedChanged
        ' This flag decides whether ProcessCheckedItems builds a LogWriter and whether
        ' ConfirmAndRunCheckedAction saves it afterwards.
        _logEnabled = FourteenthCheckBox.Checked
    End Sub

    Private Sub LoadBackupList()
        BackupListView.Items.Clear()
        If Not Directory.Exists(BackupFolder) Then Exit Sub
        ' Any file that cannot be opened or read is silently left out of the list.
        For Each s As String In Directory.GetFiles(BackupFolder, "*.reg")
            Try
                Dim li As New ListViewItem(Path.GetFileName(s)) ' li.Text
                Dim sr As New StreamReader(s)
                ' The two skipped lines match the layout written by _MakeBackupHeader, described
                ' above it.
                sr.ReadLine()
                sr.ReadLine()
                li.SubItems.Add(sr.ReadLine())
                li.SubItems.Add(sr.ReadLine())
                li.SubItems.Add(sr.ReadLine()) ' Add Backup Information
                sr.Close()
                li.ImageKey = "Reg"
                BackupListView.Items.Add(li)
            Catch
            End Try
        Next
    End Sub

    Private Sub DeleteSelectedBackups(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteBackupButton.Click
        For Each li As ListViewItem In BackupListView.SelectedItems.Cast(Of ListViewItem).ToArray()
            Try
                ' The row is removed only after File.Delete returns, so a file that fails to
                ' delete stays listed.
                File.Delete(BackupFolder & "\" & li.Text)
                li.Remove()
            Catch
            End Try
        Next
    End Sub

    Private Sub StartImport(ByVal sender As Object, ByVal e As EventArgs) Handles ReplaceButton.Click
        ' Without administrator rights the click does nothing and shows no message.
        If ShellHelper.IsAdministrator() Then
            Dim mt As New BackgroundTask
            mt.SetWork(AddressOf ImportSelectedBackups)
            mt.Run()
        End If
    End Sub

    Private Sub ImportSelectedBackups(ByVal sender As Object, ByVal e As EventArgs)
        For Each li As ListViewItem In BackupListView.SelectedItems
            Try
                Dim sc As String = "import """ & BackupFolder & "\" & li.Text & """"
                ' The path is quoted so folders with spaces survive the command line. Wait=True
                ' runs the selected imports one after another, and a failure to launch is reported
                ' per file.
                Interaction.Shell("reg.exe " & sc, AppWinStyle.Hide, True)
            Catch ex As Exception
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Next
    End Sub

#End Region

#Region " 교체내역 "

    Private Sub RefreshBackupSelection(ByVal sender As Object, ByVal e As EventArgs) Handles FindButton.Click
        ' In whole-key mode, any listed row whose path IsParentKey treats as covering a new row
        ' blocks that row, not only key deletions.
        SearchEngine.DeleteWholeKey = FirstRadioButton.Checked
        ThirdListView.Items.Clear()
        ThirdListView.UseWaitCursor = True
        ThirdListView.BeginUpdate()
        Dim mt As New BackgroundTask With {.WaitForCompletion = True, .IsBackground = True}
        mt.SetWork(AddressOf CopyCheckedItemsToBackups)
        mt.Run()
        ThirdListView.UseWaitCursor = False
        ThirdListView.EndUpdate()
        ' WaitForCompletion lets this count run after CopyCheckedItemsToBackups has finished
        ' filling the list.
        DeleteCountLabel.Text = ThirdListView.Items.Count & vbCrLf & ThirdListView.Items.Count
    End Sub

    Private Sub CopyCheckedItemsToBackups(ByVal sender As Object, ByVal e As EventArgs)
        For Each li As ListViewItem In MainListView.CheckedItems
            AddItemWithDuplicateCheck(li)
            DeleteCountLabel.Text = ThirdListView.Items.Count
        Next
    End Sub

    Private Sub AddItemWithDuplicateCheck(ByVal li As ListViewItem)
        Dim dv As ItemTag = CType(li.Tag, ItemTag)
        Dim s As String = dv.KeyPath

        Dim dv2 As ItemTag

        ' First pass: the new row is dropped if a listed row already covers its key. For example,
        ' with a DeleteKey row for A, a SetValue row in A\B is skipped when IsParentKey(A, A\B)
        ' holds.
        For i As Integer = 0 To ThirdListView.Items.Count - 1
            dv2 = CType(ThirdListView.Items(i).Tag, ItemTag)
            If SearchEngine.DeleteWholeKey OrElse dv2.Action = ChangeKind.DeleteKey Then
                If IsParentKey(dv2.KeyPath, s) Then
                    Exit Sub
                End If
            End If
        Next

        If dv.Action = ChangeKind.DeleteKey Then
            ' A new key deletion replaces the rows it covers. The loop runs backwards so RemoveAt
            ' does not shift indices not yet visited.
            For i As Integer = ThirdListView.Items.Count - 1 To 0 Step -1
                dv2 = CType(ThirdListView.Items(i).Tag, ItemTag)
                If IsParentKey(s, dv2.KeyPath) Then ' Key = Group Remove
                    ThirdListView.Items.RemoveAt(i)
                End If
            Next
            ' A clone is added because a ListViewItem can belong to only one ListView, and the
            ' original stays in MainListView.
            ThirdListView.Items.Add(li.Clone)
        Else
            ThirdListView.Items.Add(li.Clone)
        End If
    End Sub

    Private Sub ConfirmAndRunCheckedAction(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteValuesButton.Click
        ErrorIndicator.Clear()
        If ThirdListView.CheckedItems.Count = 0 Then
            ErrorIndicator.ShowError(ThirdListView, ErrorKind.NothingSelected)
            Exit Sub
        End If
        ' Cancel is the default button, so pressing Enter does not apply the changes.
        If MessageBox.Show(ArrayMath.GetString(Weekday.Thursday), "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim mt As New BackgroundTask With {.WaitForCompletion = True, .IsBackground = True}
        mt.SetWork(AddressOf ProcessCheckedItems)
        mt.Run()
        ThirdListView.UseWaitCursor = False
        ThirdListView.EndUpdate()

        If _logEnabled Then
            ' The backup is saved only after ProcessCheckedItems has filled BackupLog, which Run
            ' waiting on the task guarantees.
            _MakeBackup(BackupLog)
        End If
    End Sub

    Private Sub ProcessCheckedItems(ByVal sender As Object, ByVal e As EventArgs)
        ThirdListView.UseWaitCursor = True
        ThirdListView.BeginUpdate()
        If _logEnabled Then
            ' A fresh log is created for each run, so one backup file holds exactly the changes
            ' from this click.
            BackupLog = New LogWriter
            _MakeBackupHeader(BackupLog, False)
            ' A snapshot array is used because rows are removed during the loop. A row is removed
            ' only when Revert returns True, so failed changes remain listed and checked for
            ' another try.
            For Each li As ListViewItem In ThirdListView.CheckedItems.Cast(Of ListViewItem).ToArray()
                Dim dv As ItemTag = CType(li.Tag, ItemTag)
                If dv.Revert(BackupLog) Then
                    li.Remove()
                End If
            Next
        Else
            For Each li As ListViewItem In ThirdListView.CheckedItems.Cast(Of ListViewItem).ToArray()
                Dim dv As ItemTag = CType(li.Tag, ItemTag)
                ' With logging off, Revert gets Nothing instead of a LogWriter.
                If dv.Revert(Nothing) Then
                    li.Remove()
                End If
            Next
        End If
    End Sub

    Private Sub UpdateBackupCountsOnCheck(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles ThirdListView.ItemChecked
        ' While the check thread is running, the recount on each check change is skipped.
        If CheckThread IsNot Nothing AndAlso CheckThread.IsAlive Then Exit Sub
        If ControlHelper.CheckStateChanged(e.Item) Then
            DeleteCountLabel.Text = ThirdListView.Items.Count & vbCrLf & ThirdListView.CheckedItems.Count
        End If
    End Sub

    Private Sub StartNumericSearch(ByVal sender As Object, ByVal e As EventArgs) Handles ReplacePreviewButton.Click
        ' Nothing is cleared if ValidateInputs rejects the input, so the previous preview stays on
        ' screen.
        If Not ValidateInputs() Then Exit Sub

        SecondListView.Items.Clear()
        SecondListView.UseWaitCursor = True
        SecondListView.BeginUpdate()
        Dim mt As New BackgroundTask With {.WaitForCompletion = True, .IsBackground = True}
        mt.SetWork(AddressOf ShadeCheckedItems)
        mt.Run()
        SecondListView.UseWaitCursor = False
        SecondListView.EndUpdate()
        ' Both lines show half the row count by integer division; 7 rows, for example, display as
        ' 3.
        ReplaceCountLabel.Text = SecondListView.Items.Count \ 2 & vbCrLf & SecondListView.Items.Count \ 2
    End Sub

#End Region

End Class
