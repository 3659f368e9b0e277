' Provides the settings and control-state logic of a registry search-and-replace form. The
' constructor restores its option check boxes and an ignored-key list from an application settings
' key, and OnFormClosed writes them back under the same value names. Combo box selections set
' SearchEngine.Mode and a pattern mode, and UpdateSearchOptions and UpdateScopeControls then
' enable only the check boxes and inputs that apply to that mode. RootNodes is kept in step with
' the tree's AfterCheck event, and while sub-keys are included a key and one of its descendants
' are never both kept checked. Two text boxes take only hexadecimal digits, commas and backspace.
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.Win32

Partial Friend NotInheritable Class RegistrySearchForm : Inherits BaseForm : Implements IMenuVisitor
    Private WithEvents FindButton As KryptonButton
    Private WithEvents ReplaceButton As KryptonButton
    Private WithEvents DeleteButton As KryptonButton
    Private WithEvents ExportButton As KryptonButton
    Private WithEvents DepthUpDown As NumericUpDown
    Private WithEvents IncludeSubKeysCheck As KryptonCheckBox
    Private WithEvents IgnoreCaseCheck As KryptonCheckBox
    Private WithEvents FourthTabPage As TabPage
    Private WithEvents SearchTabPage As TabPage
    Private WithEvents ReplaceValueNameColumnHeader As ColumnHeader
    Private WithEvents ApplyReplaceButton As KryptonButton
    Private WithEvents AddIgnoredKeyButton As KryptonButton
    Private WithEvents FindStringTextBox As KryptonTextBox
    Private WithEvents BackupListView As ColumnListView
    Private WithEvents IgnoredKeyColumnHeader As ColumnHeader
    Private WithEvents DeleteValueRadioButton As KryptonRadioButton
    Private WithEvents SilentDeleteRadioButton As KryptonRadioButton
    Private WithEvents StartSearchButton As KryptonButton
    Private WithEvents SilentTipLabel As KryptonLabel
    Private WithEvents ReplaceCountLabel As KryptonLabel
    Private WithEvents FindCountLabel As KryptonLabel
    Private WithEvents ReplaceCountCaptionLabel As KryptonLabel
    Private WithEvents DeleteHintLabel As KryptonLabel
    Private WithEvents SearchTypeColumnHeader As ColumnHeader
    Private WithEvents DeleteDataColumnHeader As ColumnHeader
    Private WithEvents ReplaceKeyWarningButton As KryptonButton
    Private WithEvents DeleteBackupButton As KryptonButton
    Private WithEvents OverrideValueCheckBox As KryptonCheckBox
    Private WithEvents MatchWholeCheckBox As KryptonCheckBox
    Private WithEvents SearchCountCaptionLabel As KryptonLabel
    Private WithEvents DeleteCountCaptionLabel As KryptonLabel
    Private WithEvents FindWhatHeaderGroup As KryptonHeaderGroup
    Private WithEvents IgnoredKeyHeaderGroup As KryptonHeaderGroup
    ''' <summary>
    ''' Applied by ApplyTexts in the constructor, which runs only after InitializeComponent has
    ''' created the controls it sets.
    ''' </summary>
    Private WithEvents TextLocalizer As MineLor.CommonTextProvider
    Private WithEvents LayoutExtender As GroupArranger
    Private WithEvents SilentModePanel As KryptonPanel
    Private WithEvents BackupIntroLabel As Label
    Private WithEvents BackupIntroPanel As KryptonPanel
    Private WithEvents SilentModeLabel As Label
    Private WithEvents SilentCountCaptionLabel As KryptonLabel

    ''' <summary>
    ''' Registered with FormRegistry under the "MiscTools.RegistrySearchReplace.Strings" key in the
    ''' constructor.
    ''' </summary>
    Private Shared MessageTexts As String() = {"Có gì đó không đúng ở phần 'Lựa chọn tìm' , bạn coi lại đi"}
    ''' <summary>
    ''' Three numbered entries, registered under the "MiscTools.RegistrySearchReplace.LookAtStrings"
    ''' key in the constructor.
    ''' </summary>
    Private Shared FontNames As String() = {"1. Khóa", "2. Tên Value", "3. Dữ liệu"}

#Region " Public Verbs "
    ''' <summary>
    ''' Saves every option before the base close logic runs, using the same value names that
    ''' LoadSettings reads, so each option survives a restart.
    ''' </summary>
    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' Lưu các giá trị vào registry.
        With New c.f.ApplicationSettings(MineLor.WellaLor.ApplicationName.RegistrySearchReplace).Key
            .SetValue("IncludeSubKeys", EighthColumnHeader.Checked)
            ' Stored negated. LoadSettings negates it again on read, so a checked TenthCheckBox is
            ' saved as False and comes back checked.
            .SetValue("IgnoreCase", Not TenthCheckBox.Checked)
            .SetValue("MatchWhole", MatchWholeCheckBox.Checked)
            .SetValue("SearchKey", SeventhCheckBox.Checked)
            .SetValue("SearchValue", EighthCheckBox.Checked)
            .SetValue("SearchData", NinthCheckBox.Checked)
            .SetValue("SearchSz", FirstCheckBox.Checked)
            .SetValue("SearchExSz", SecondCheckBox.Checked)
            .SetValue("SearchMtSz", ThirdCheckBox.Checked)
            .SetValue("SearchDw", FifthCheckBox.Checked)
            .SetValue("SearchQw", IncludeSubKeysCheck.Checked)
            .SetValue("SearchBin", IgnoreCaseCheck.Checked)
            .SetValue("AutoBackup", FourteenthCheckBox.Checked)
            .SetValue("IgnoredKey", ListViewHelper.GetItemTexts(IgnoredKeyListView))
            .SetValue("OverrideKey", OverrideKeyCheckBox.Checked)
            .SetValue("OverrideValue", OverrideValueCheckBox.Checked)
        End With
        MyBase.OnFormClosed(e)
    End Sub
#End Region
#Region " Public Constructors "
    ''' <summary>
    ''' The order matters: the backup folder is made first, the designer controls next, and the
    ''' texts, layout, registry hooks, images and saved settings only once those controls exist.
    ''' </summary>
    Public Sub New()
        Me.RootNodes = New List(Of TreeNode)
        Me.ErrorIndicator = New Global.c.c.ErrorNotifier
        ' CreateDirectory does nothing if the folder is already there and returns its
        ' DirectoryInfo either way, so BackupFolder always holds the full path.
        Me.BackupFolder = IO.Directory.CreateDirectory(IO.Path.Combine(AppDataPaths.DataFolder, "RegSearchReplaceBackup")).FullName

        ' This call is required by the designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Me.TextLocalizer.ApplyTexts()
        Me.LayoutExtender.Arrange()
        FormRegistry.RegisterStrings(MessageTexts, "MiscTools.RegistrySearchReplace.Strings")
        FormRegistry.RegisterStrings(FontNames, "MiscTools.RegistrySearchReplace.LookAtStrings")
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        ' Setting index 0 gives the mode and pattern-mode combo boxes a defined selection, and the
        ' change handlers then set SearchEngine.Mode and the pattern mode from it.
        Me.PrimaryComboBox.SelectedIndex = 0
        Me.SecondaryComboBox.SelectedIndex = 0
        Me.CheckableTreeView.b()
        Me.MainListView.InitializeStyle()
        Me.IgnoredKeyListView.InitializeStyle()
        Me.SecondListView.InitializeStyle()
        Me.ListImages.Images.Add(My.Resources.lstimgRegKeys)
        Me.ListImages.Images.Add(My.Resources.lstimgStringValue)
        Me.ListImages.Images.Add(My.Resources.lstimgBinaryValue)
        Me.ListImages.Images.Add(My.Resources.lstimgDwordValue)
        ' The shell icon for .reg files is optional. If the lookup throws, the image list simply
        ' has no "Reg" entry and construction carries on.
        Try
            Me.ListImages.Images.Add("Reg", ShellHelper.GetIconForExtension(".reg", True))
        Catch ex As System.Exception
        End Try
        ' Runs after the images are added, and the ignored-key items it creates use image index 0.
        LoadSettings()
        LoadBackupList()
    End Sub
#End Region

    ''' <summary>
    ''' Every option has a default for a missing value: MatchWhole, OverrideKey and OverrideValue
    ''' default to False, and the rest default to True.
    ''' </summary>
    Private Sub LoadSettings()
        Dim key As RegistryKey = New c.f.ApplicationSettings(MineLor.WellaLor.ApplicationName.RegistrySearchReplace).Key
        EighthColumnHeader.Checked = RegistryHelper.GetValue(Of Boolean)(key, "IncludeSubKeys", True)
        TenthCheckBox.Checked = Not RegistryHelper.GetValue(Of Boolean)(key, "IgnoreCase", True)
        MatchWholeCheckBox.Checked = RegistryHelper.GetValue(Of Boolean)(key, "MatchWhole", False)
        SeventhCheckBox.Checked = RegistryHelper.GetValue(Of Boolean)(key, "SearchKey", True)
        EighthCheckBox.Checked = RegistryHelper.GetValue(Of Boolean)(key, "SearchValue", True)
        NinthCheckBox.Checked = RegistryHelper.GetValue(Of Boolean)(key, "SearchData", True)
        FirstCheckBox.Checked = RegistryHelper.GetValue(Of Boolean)(key, "SearchSz", True)
        SecondCheckBox.Checked = RegistryHelper.GetValue(Of Boolean)(key, "SearchExSz", True)
        ThirdCheckBox.Checked = RegistryHelper.GetValue(Of Boolean)(key, "SearchMtSz", True)
        FifthCheckBox.Checked = RegistryHelper.GetValue(Of Boolean)(key, "SearchDw", True)
        IncludeSubKeysCheck.Checked = RegistryHelper.GetValue(Of Boolean)(key, "SearchQw", True)
        IgnoreCaseCheck.Checked = RegistryHelper.GetValue(Of Boolean)(key, "SearchBin", True)
        FourteenthCheckBox.Checked = RegistryHelper.GetValue(Of Boolean)(key, "AutoBackup", True)
        OverrideKeyCheckBox.Checked = RegistryHelper.GetValue(Of Boolean)(key, "OverrideKey", False)
        OverrideValueCheckBox.Checked = RegistryHelper.GetValue(Of Boolean)(key, "OverrideValue", False)
        ' The list is read only when this MultiString check passes. Otherwise the list stays empty
        ' and SearchEngine.AllNames is left as it was.
        If Global.Shell.d.a.RegistryKeyChecker.amb(key, "IgnoredKey", RegistryValueKind.MultiString) Then
            SearchEngine.AllNames = RegistryHelper.GetValue(Of String())(key, "IgnoredKey", New String() {})
            For Each name As String In SearchEngine.AllNames
                ' Image index 0 is the first image added in the constructor.
                IgnoredKeyListView.Items.Add(name).ImageIndex = 0
            Next
        End If
        key = Nothing
    End Sub

    Private Sub OnModeChanged(sender As Object, e As EventArgs) Handles PrimaryComboBox.SelectedIndexChanged
        ' The combo box index is cast straight to SearchMode, so the item order in the combo box
        ' must match the enum's values.
        SearchEngine.Mode = CType(PrimaryComboBox.SelectedIndex, SearchMode)
        UpdateSearchOptions()
        UpdateScopeControls()
    End Sub

    Private Sub OnSearchChanged(sender As Object, e As EventArgs) Handles NinthCheckBox.CheckedChanged
        UpdateSearchOptions()
    End Sub

    ''' <summary>
    ''' NinthCheckBox, saved as SearchData, controls whether the type boxes can be used at all. When
    ''' it is checked, Plain enables key, value, data and the three string types. Wildcard enables
    ''' data, Dw and Qw, and Regex enables data and Bin. When it is unchecked, only key, value and
    ''' data (Plain) or data alone stay enabled. Disabling leaves each box's Checked state alone, so
    ''' the state is still saved.
    ''' </summary>
    Private Sub UpdateSearchOptions()
        If NinthCheckBox.Checked Then
            Select Case SearchEngine.Mode
                Case SearchMode.Plain
                    SetSearchEnabled(True, True, True, True, True, True, False, False, False)
                Case SearchMode.Wildcard
                    SetSearchEnabled(False, False, True, False, False, False, True, True, False)
                    ' Overrides the Dw flag passed just above: that box stays enabled only while
                    ' DepthUpDown's value fits in an unsigned 32-bit integer.
                    FifthCheckBox.Enabled = DepthUpDown.Value <= UInteger.MaxValue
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
        SeventhCheckBox.Enabled = searchKey
        EighthCheckBox.Enabled = searchValue
        NinthCheckBox.Enabled = searchData
        FirstCheckBox.Enabled = searchSz
        SecondCheckBox.Enabled = searchExSz
        ThirdCheckBox.Enabled = searchMtSz
        FifthCheckBox.Enabled = searchDw
        IncludeSubKeysCheck.Enabled = searchQw
        IgnoreCaseCheck.Enabled = searchBin
    End Sub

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

    ''' <summary>
    ''' Exactly one of the three input groups is enabled for each mode: text inputs for Plain,
    ''' numeric boxes for Wildcard and the hex-filtered text boxes for Regex.
    ''' </summary>
    Private Sub SetScopeEnabled(textEnabled As Boolean, numericEnabled As Boolean, binaryEnabled As Boolean)
        ContentPanel.Enabled = textEnabled
        FourthTextBox.Enabled = textEnabled
        DepthUpDown.Enabled = numericEnabled
        ReplaceNumberUpDown.Enabled = numericEnabled
        PrimaryTextBox.Enabled = binaryEnabled
        ThirdTextBox.Enabled = binaryEnabled
    End Sub

    ''' <summary>
    ''' A non-negative offset puts the caret that many characters into the inserted value. For
    ''' example, inserting "(.*)" with offset 1 leaves the caret just after "(". With -1, the caret
    ''' stays after the inserted text.
    ''' </summary>
    Private Sub InsertText(sender As Object, value As String, offset As Integer) Handles ValueSource.ExpressionSeleted
        If offset > -1 Then
            Dim start As Integer = FindStringTextBox.SelectionStart
            FindStringTextBox.SelectedText = value
            FindStringTextBox.SelectionStart = start + offset
        Else
            FindStringTextBox.SelectedText = value
        End If
        FindStringTextBox.Select()
        FindStringTextBox.Focus()
    End Sub

    Private Sub OnUseDefaultChanged(sender As Object, e As EventArgs) Handles TwelfthCheckBox.CheckedChanged
        SecondaryComboBox.Enabled = TwelfthCheckBox.Checked
        ValueSource.Enabled = TwelfthCheckBox.Checked
    End Sub

    Private Sub OnViewChanged(sender As Object, e As EventArgs) Handles SecondaryComboBox.SelectedIndexChanged
        ValueSource.SetMode(CType(SecondaryComboBox.SelectedIndex, PatternInsertButton.PatternMode))
    End Sub

    ''' <summary>
    ''' Turning sub-key inclusion on thins RootNodes so that no checked key lies under another
    ''' checked key.
    ''' </summary>
    Private Sub OnIncludeSubKeysChanged(sender As Object, e As EventArgs) Handles EighthColumnHeader.CheckedChanged
        SearchEngine.IncludeKeys = EighthColumnHeader.Checked
        If SearchEngine.IncludeKeys Then
            ' With zero or one checked node there is no pair to compare.
            If RootNodes.Count <= 1 Then
                Return
            End If
            Dim i As Integer = 0
            Do While i < RootNodes.Count
                Dim path As String
                Dim j As Integer
                path = RootNodes(i).FullPath & "\"
                j = 0
                Do While j < i
                    If RootNodes(j).FullPath.StartsWith(path) Then
                        ' Unchecking raises AfterCheck, and OnNodeChecked then removes this node
                        ' from RootNodes. The list shrinks, so j is not advanced, and i moves back
                        ' one to follow its node, which is now one place earlier.
                        RootNodes(j).Checked = False
                        i -= 1
                    Else
                        j += 1
                    End If
                Loop
                j = i + 1
                Do While j < RootNodes.Count
                    If RootNodes(j).FullPath.StartsWith(path) Then
                        ' The removal shifts later nodes down into index j, so j stays put. For
                        ' example, with "HKCU\Software" at i and "HKCU\Software\X" at j, the
                        ' second is unchecked and drops out of the list.
                        RootNodes(j).Checked = False
                    Else
                        j += 1
                    End If
                Loop
                i += 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Keeps RootNodes equal to the set of checked nodes, and while sub-keys are included it
    ''' prevents nesting among them.
    ''' </summary>
    Private Sub OnNodeChecked(sender As Object, e As TreeViewEventArgs) Handles CheckableTreeView.AfterCheck
        Dim node As TreeNode = e.Node
        If node.Checked Then
            If SearchEngine.IncludeKeys Then
                Dim path As String = node.FullPath
                For i As Integer = RootNodes.Count - 1 To 0 Step -1
                    ' Checking a descendant of a key that is already checked is undone. That
                    ' uncheck re-enters this handler, whose Remove finds nothing, and the Return
                    ' skips the Add.
                    If path.StartsWith(RootNodes(i).FullPath & "\") Then
                        node.Checked = False
                        Return
                    End If
                Next
                For j As Integer = RootNodes.Count - 1 To 0 Step -1
                    ' Checking an ancestor instead unchecks its checked descendants, and each
                    ' uncheck removes that node from RootNodes through this same handler. Walking
                    ' backwards keeps the removals from skipping items.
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

    Private Sub OnKeyPressFilter(sender As Object, e As KeyPressEventArgs) Handles PrimaryTextBox.KeyPress, ThirdTextBox.KeyPress
        Dim keyChar As Char = e.KeyChar
        ' A comma passes through unchanged, as does backspace (character code 8). Letters are
        ' upper-cased, so "a" becomes "A", but any letter above "F", such as "g", is rejected.
        ' Digits pass, and every other character is rejected.
        If CStr(keyChar) <> "," Then
            If Convert.ToInt32(keyChar) = 8 Then
                Return
            End If
            If Char.IsLetterOrDigit(keyChar) Then
                If Char.IsLower(keyChar) Then
                    keyChar = Char.ToUpper(keyChar)
                End If
                If Char.IsLetter(keyChar) AndAlso CStr(keyChar) > "F" Then
                    e.Handled = True
                End If
                e.KeyChar = keyChar
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same unsigned 32-bit limit as UpdateSearchOptions, but only while data search is
    ''' on. SetScopeEnabled enables DepthUpDown only in Wildcard mode, so user edits follow the
    ''' Wildcard rule.
    ''' </summary>
    Private Sub OnNumericChanged(sender As Object, e As EventArgs) Handles DepthUpDown.ValueChanged
        If NinthCheckBox.Checked Then
            FifthCheckBox.Enabled = DepthUpDown.Value <= UInteger.MaxValue
        End If
    End Sub
End Class
