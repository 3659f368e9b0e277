Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.Win32

Partial Friend NotInheritable Class RegistrySearchForm : Inherits Global.c.c.FormBase : Implements Global.c.IComponentHost
    Private WithEvents FindButton As KryptonButton
    Private WithEvents ReplaceButton As KryptonButton
    Private WithEvents DeleteButton As KryptonButton
    Private WithEvents ExportButton As KryptonButton
    Private WithEvents DepthUpDown As NumericUpDown
    Private WithEvents IncludeSubKeysCheck As KryptonCheckBox
    Private WithEvents IgnoreCaseCheck As KryptonCheckBox
    Private WithEvents _shortcutsTab As TabPage
    Private WithEvents _logTab As TabPage
    Private WithEvents _logLevelColumn As ColumnHeader
    Private WithEvents _logClearButton As KryptonButton
    Private WithEvents _logExportButton As KryptonButton
    Private WithEvents _logPathText As KryptonTextBox
    Private WithEvents _logList As Global.c.c.CheckableListView
    Private WithEvents _logTimeColumn As ColumnHeader
    Private WithEvents _logVerboseRadio As KryptonRadioButton
    Private WithEvents _logQuietRadio As KryptonRadioButton
    Private WithEvents _logOpenButton As KryptonButton
    Private WithEvents _versionLabel As KryptonLabel
    Private WithEvents _licenseLabel As KryptonLabel
    Private WithEvents _authorLabel As KryptonLabel
    Private WithEvents _websiteLabel As KryptonLabel
    Private WithEvents _copyrightLabel As KryptonLabel
    Private WithEvents _keyActionColumn As ColumnHeader
    Private WithEvents _keyComboColumn As ColumnHeader
    Private WithEvents _okButton As KryptonButton
    Private WithEvents _cancelButton As KryptonButton
    Private WithEvents _previewCheck As KryptonCheckBox
    Private WithEvents _applyImmediateCheck As KryptonCheckBox
    Private WithEvents _statusLabel As KryptonLabel
    Private WithEvents _hintLabel As KryptonLabel
    Private WithEvents _displayGroup As KryptonHeaderGroup
    Private WithEvents _advancedGroup As KryptonHeaderGroup
    Private WithEvents _colorPicker As Global.c.c.MainTabControl
    Private WithEvents _fontPicker As Global.c.c.MainStatusBar
    Private WithEvents _previewPanel As KryptonPanel
    Private WithEvents _previewLabel As Label
    Private WithEvents _footerPanel As KryptonPanel
    Private WithEvents _footerLabel As Label
    Private WithEvents _messageLabel As KryptonLabel

    Private Shared MessageTexts As String() = {"Có gì đó không đúng ở phần 'Lựa chọn tìm' , bạn coi lại đi"}
    Private Shared FontNames As String() = {"1. Khóa", "2. Tên Value", "3. Dữ liệu"}

#Region " Public Verbs "
    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' Lưu các giá trị vào registry.
        With RegistryProvider.a().a().b()
            .SetValue("IncludeSubKeys", IncudeSubkeysCheckBox.Checked)
            ' IgnoreCase is stored as the inverse of this checkbox, so load and save must both
            ' invert it. The stored default True leaves the box unchecked.
            .SetValue("IgnoreCase", Not IgnoreCase_CheckBox.Checked)
            .SetValue("MatchWhole", MatchWholeCheckBox.Checked)
            .SetValue("SearchKey", Search_Key_CheckBox.Checked)
            .SetValue("SearchValue", SearchValominesCheckbox.Checked)
            .SetValue("SearchData", SearchDataCheckbox.Checked)
            .SetValue("SearchSz", SearchSzCheckbox.Checked)
            .SetValue("SearchExSz", SearchExszCheckbox.Checked)
            .SetValue("SearchMtSz", SearchMtszCheckbox.Checked)
            .SetValue("SearchDw", SearchDwCheckBox.Checked)
            .SetValue("SearchQw", SearchQwCheckbox.Checked)
            .SetValue("SearchBin", SearchBinCheckbox.Checked)
            .SetValue("AutoBackup", _AutoReplaceCheckbox.Checked)
            ' LoadSettings accepts IgnoredKey only as a MultiString value.
            .SetValue("IgnoredKey", Global.c.ControlHelper.a(_logList))
            .SetValue("OverrideKey", _applyImmediateCheck.Checked)
            .SetValue("OverrideValue", _previewCheck.Checked)
        End With
        ' These are the same shared arrays that the constructor fills from string resources.
        Global.c.StringResources.a(MessageTexts)
        Global.c.StringResources.a(FontNames)
        MyBase.OnFormClosed(e)
    End Sub
#End Region
#Region " Public Constructors "
    Public Sub New()
        Me.RootNodes = New List(Of TreeNode)
        Me.ErrorIndicator = New Global.c.c.ErrorNotifier
        Me.BackupFolder = RegistryProvider.a().a().d()

        ' This call is required by the designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Me._colorPicker.d()
        Me._fontPicker.c()
        Global.c.StringResources.a(MessageTexts, "MiscTools.RegistrySearchReplace.Strings")
        Global.c.StringResources.a(FontNames, "MiscTools.RegistrySearchReplace.LookAtStrings")
        Global.c.StringResources.c(Me)
        Global.c.StringResources.a()
        Me.PrimaryComboBox.SelectedIndex = 0
        Me.SecondaryComboBox.SelectedIndex = 0
        Me.CheckableTreeView.b()
        Global.c.ListViewStyler.a(Me.MainListView)
        Global.c.ListViewStyler.a(Me._logList)
        Global.c.ListViewStyler.a(Me.SecondListView, Global.c.ListViewStyler.ListViewGroupOption.FullRowSelect, Global.c.ListViewStyler.ListViewGroupOption.ShowGroups)
        ' The add order fixes the image indices 0 to 3 that list items use, so new images go after
        ' these.
        Me.ListImages.Images.Add(My.Resources.lstimgRegKeys)
        Me.ListImages.Images.Add(My.Resources.lstimgStringValue)
        Me.ListImages.Images.Add(My.Resources.lstimgBinaryValue)
        Me.ListImages.Images.Add(My.Resources.lstimgDwordValue)
        ' If the icon lookup fails, the list keeps only the four images above and no "Reg" entry
        ' exists.
        Try
            Me.ListImages.Images.Add("Reg", Global.c.IconLoader.b(".reg", True))
        Catch ex As System.Exception
        End Try
        ' This must run after InitializeComponent because it sets the controls created there.
        LoadSettings()
        LoadBackupList()
    End Sub
#End Region

    Private Sub LoadSettings()
        Dim key As RegistryKey = RegistryProvider.a().a().b()
        IncudeSubkeysCheckBox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "IncludeSubKeys", True)
        IgnoreCase_CheckBox.Checked = Not Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "IgnoreCase", True)
        MatchWholeCheckBox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "MatchWhole", False)
        Search_Key_CheckBox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "SearchKey", True)
        SearchValominesCheckbox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "SearchValue", True)
        SearchDataCheckbox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "SearchData", True)
        SearchSzCheckbox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "SearchSz", True)
        SearchExszCheckbox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "SearchExSz", True)
        SearchMtszCheckbox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "SearchMtSz", True)
        SearchDwCheckBox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "SearchDw", True)
        SearchQwCheckbox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "SearchQw", True)
        SearchBinCheckbox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "SearchBin", True)
        _AutoReplaceCheckbox.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "AutoBackup", True)
        _applyImmediateCheck.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "OverrideKey", False)
        _previewCheck.Checked = Global.c.d.a.RegistryValueReader.a(Of Boolean)(key, "OverrideValue", False)
        ' The list is read only when this MultiString check passes. Otherwise _logList stays empty
        ' and SearchEngine.AllNames is left as it was.
        If Global.c.d.a.RegistryValueReader.a(key, "IgnoredKey", RegistryValueKind.MultiString) Then
            SearchEngine.AllNames = Global.c.d.a.RegistryValueReader.a(Of String())(key, "IgnoredKey", New String() {})
            For Each name As String In SearchEngine.AllNames
                _logList.Items.Add(name).ImageIndex = 0
            Next
        End If
        key = Nothing
    End Sub

    Private Sub OnModeChanged(sender As Object, e As EventArgs)
        ' The combo item order must match the SearchMode values. Index -1 matches no Case below,
        ' so the enabled states stay as they were.
        SearchEngine.Mode = CType(PrimaryComboBox.SelectedIndex, SearchMode)
        UpdateSearchOptions()
        UpdateScopeControls()
    End Sub

    Private Sub OnSearchChanged(sender As Object, e As EventArgs)
        UpdateSearchOptions()
    End Sub

    ''' <summary>
    ''' The arguments follow the order key, value, data, SZ, EXPAND_SZ, MULTI_SZ, DWORD, QWORD,
    ''' binary.
    ''' </summary>
    Private Sub UpdateSearchOptions()
        If SearchDataCheckbox.Checked Then
            Select Case SearchEngine.Mode
                Case SearchMode.Plain
                    SetSearchEnabled(True, True, True, True, True, True, False, False, False)
                Case SearchMode.Wildcard
                    SetSearchEnabled(False, False, True, False, False, False, True, True, False)
                    ' DWORD holds only 32 bits. So 4294967295 enables it and 4294967296 disables
                    ' it, overriding the False passed just above.
                    SearchDwCheckBox.Enabled = ValueSource.Value <= UInteger.MaxValue
                Case SearchMode.Regex
                    SetSearchEnabled(False, False, True, False, False, False, False, False, True)
            End Select
        Else
            Select Case SearchEngine.Mode
                Case SearchMode.Plain
                    SetSearchEnabled(True, True, True, False, False, False, False, False, False)
                Case SearchMode.Wildcard
                    SetSearchEnabled(False, False, True, False, False, False, False, False, False)
                Case SearchMode.Regex
                    SetSearchEnabled(False, False, True, False, False, False, False, False, False)
            End Select
        End If
    End Sub

    Private Sub SetSearchEnabled(searchKey As Boolean, searchValue As Boolean, searchData As Boolean, searchSz As Boolean, searchExSz As Boolean, searchMtSz As Boolean, searchDw As Boolean, searchQw As Boolean, searchBin As Boolean)
        Search_Key_CheckBox.Enabled = searchKey
        SearchValominesCheckbox.Enabled = searchValue
        SearchDataCheckbox.Enabled = searchData
        SearchSzCheckbox.Enabled = searchSz
        SearchExszCheckbox.Enabled = searchExSz
        SearchMtszCheckbox.Enabled = searchMtSz
        SearchDwCheckBox.Enabled = searchDw
        SearchQwCheckbox.Enabled = searchQw
        SearchBinCheckbox.Enabled = searchBin
    End Sub

    ''' <summary>
    ''' Each mode enables exactly one input group and disables the other two.
    ''' </summary>
    Private Sub UpdateScopeControls()
        Select Case SearchEngine.Mode
            Case SearchMode.Plain
                SetScopeEnabled(True, False, False)
            Case SearchMode.Wildcard
                SetScopeEnabled(False, True, False)
            Case SearchMode.Regex
                SetScopeEnabled(False, False, True)
        End Select
    End Sub

    Private Sub SetScopeEnabled(textEnabled As Boolean, numericEnabled As Boolean, binaryEnabled As Boolean)
        ContentPanel.Enabled = textEnabled
        FourthTextBox.Enabled = textEnabled
        ValueSource.Enabled = numericEnabled
        DepthUpDown.Enabled = numericEnabled
        PrimaryTextBox.Enabled = binaryEnabled
        ThirdTextBox.Enabled = binaryEnabled
    End Sub

    Private Sub InsertText(sender As Object, value As String, offset As Integer)
        If offset > -1 Then
            ' The start is taken before the insert because setting SelectedText moves the caret to
            ' the end of the new text.
            Dim start As Integer = FourthTextBox.SelectionStart
            FourthTextBox.SelectedText = value
            ' The caret goes offset characters into the inserted text. Inserting "()" with offset
            ' 1 leaves it between the brackets.
            FourthTextBox.SelectionStart = start + offset
        Else
            FourthTextBox.SelectedText = value
        End If
        FourthTextBox.Select()
        FourthTextBox.Focus()
    End Sub

    Private Sub OnUseDefaultChanged(sender As Object, e As EventArgs)
        ' Both controls follow TwelfthCheckBox and stay disabled while it is unchecked.
        _applyImmediateCheck.Enabled = TwelfthCheckBox.Checked
        _logQuietRadio.Enabled = TwelfthCheckBox.Checked
    End Sub

    Private Sub OnViewChanged(sender As Object, e As EventArgs)
        ValueSource.a(CType(SecondaryComboBox.SelectedIndex, Global.c.c.ValueEditor.ViewMode))
    End Sub

    ''' <summary>
    ''' When subkeys are included, a checked node under another checked node is already covered by
    ''' the upper node's search, so the lower one is unchecked.
    ''' </summary>
    Private Sub OnIncludeSubKeysChanged(sender As Object, e As EventArgs)
        SearchEngine.IncludeKeys = IncudeSubkeysCheckBox.Checked
        If SearchEngine.IncludeKeys Then
            ' With zero or one checked node there is nothing to nest.
            If RootNodes.Count <= 1 Then
                Return
            End If
            Dim i As Integer = 0
            ' These loops advance only when nothing was unchecked. They rely on unchecking a node
            ' removing it from RootNodes through OnNodeChecked; without that removal the loop
            ' never ends.
            Do While i < RootNodes.Count
                Dim path As String
                Dim j As Integer
                ' The trailing backslash keeps siblings with a shared prefix apart. "HKCU\Soft"
                ' gives "HKCU\Soft\", which does not match "HKCU\Software".
                path = RootNodes(i).FullPath & "\"
                j = 0
                Do While j < i
                    If RootNodes(j).FullPath.StartsWith(path) Then
                        RootNodes(j).Checked = False
                        ' A node before i dropped out of the list, so i steps back to stay on the
                        ' same node.
                        i -= 1
                    Else
                        j += 1
                    End If
                Loop
                j = i + 1
                Do While j < RootNodes.Count
                    If RootNodes(j).FullPath.StartsWith(path) Then
                        RootNodes(j).Checked = False
                    Else
                        j += 1
                    End If
                Loop
                i += 1
            Loop
        End If
    End Sub

    Private Sub OnNodeChecked(sender As Object, e As TreeViewEventArgs)
        Dim node As TreeNode = e.Node
        If node.Checked Then
            If SearchEngine.IncludeKeys Then
                Dim path As String = node.FullPath
                For i As Integer = RootNodes.Count - 1 To 0 Step -1
                    ' A node under an already checked node is refused. Unchecking it runs this
                    ' handler again, and removing a node that is not in the list changes nothing.
                    ' The Return also keeps it from being added.
                    If path.StartsWith(RootNodes(i).FullPath & "\") Then
                        node.Checked = False
                        Return
                    End If
                Next
                ' This runs backwards because each uncheck removes that node from RootNodes during
                ' the loop.
                For j As Integer = RootNodes.Count - 1 To 0 Step -1
                    If RootNodes(j).FullPath.StartsWith(path & "\") Then
                        RootNodes(j).Checked = False
                    End If
                Next
            End If
            RootNodes.Add(node)
        Else
            RootNodes.Remove(node)
        End If
    End Sub

    ''' <summary>
    ''' This filter lets through only hex digits, commas and backspace (8). Lower-case letters are
    ''' raised.
    ''' </summary>
    Private Sub OnKeyPressFilter(sender As Object, e As KeyPressEventArgs)
        Dim keyChar As Char = e.KeyChar
        If CStr(keyChar) <> "," Then
            If Convert.ToInt32(keyChar) = 8 Then
                Return
            End If
            If Char.IsLetterOrDigit(keyChar) Then
                If Char.IsLower(keyChar) Then
                    keyChar = Char.ToUpper(keyChar)
                End If
                ' After upper-casing, 'a' becomes 'A' and is kept, while 'g' becomes 'G' and is
                ' rejected.
                If Char.IsLetter(keyChar) AndAlso CStr(keyChar) > "F" Then
                    e.Handled = True
                End If
                e.KeyChar = keyChar
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub OnNumericChanged(sender As Object, e As EventArgs)
        If SearchDataCheckbox.Checked Then
            ' This repeats the DWORD rule from UpdateSearchOptions so the two stay in step when
            ' the number changes.
            SearchDwCheckBox.Enabled = ValueSource.Value <= UInteger.MaxValue
        End If
    End Sub
End Class
