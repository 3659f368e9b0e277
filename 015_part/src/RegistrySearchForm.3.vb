' Saves the registry search-and-replace options to a per-user registry key and restores them when
' the form is built, and enables or disables the search-type check boxes to fit the chosen scope.
' The constructor localizes the form's string arrays, registers the form, sets up list grouping
' and result icons, then calls LoadSettings and LoadBackupList. OnFormClosed writes the same value
' names back and releases the localized arrays. OnScopeChanged stores the combo box index in
' AppState.SearchScope, and UpdateControlStates2 reads that scope together with CK_Data to drive
' SetControlsEnabled.
Imports Microsoft.Win32
Imports ComponentFactory.Krypton.Toolkit

Partial Friend NotInheritable Class RegistrySearchForm
    Inherits BaseForm

    Private WithEvents ReplaceButton As KryptonButton
    Private WithEvents SearchButton As KryptonButton
    Private WithEvents CloseButton As KryptonButton
    Private WithEvents ClearButton As KryptonButton
    Private WithEvents MaxResultsUpDown As NumericUpDown
    Private WithEvents IncludeSubKeysCheckBox As KryptonCheckBox
    Private WithEvents IgnoreCaseCheckBox As KryptonCheckBox
    Private WithEvents SearchTab As TabPage
    Private WithEvents ReplaceTab As TabPage
    Private WithEvents KeyColumn As ColumnHeader
    Private WithEvents BrowseKeyButton As KryptonButton
    Private WithEvents RemoveIgnoredKeyButton As KryptonButton
    Private WithEvents SearchTextBox As KryptonTextBox
    Private WithEvents ResultsListView As CheckListView
    Private WithEvents ValueColumn As ColumnHeader
    Private WithEvents ResultsTreeView As ExtendedTreeView
    Private WithEvents KeysRadioButton As KryptonRadioButton
    Private WithEvents ValuesRadioButton As KryptonRadioButton
    Private WithEvents OkButton As KryptonButton
    Private WithEvents KeyLabel As KryptonLabel
    Private WithEvents ValueLabel As KryptonLabel
    Private WithEvents DataLabel As KryptonLabel
    Private WithEvents StatusLabel As KryptonLabel
    Private WithEvents HintLabel As KryptonLabel
    Private WithEvents SizeColumn As ColumnHeader
    Private WithEvents DataColumn As ColumnHeader
    Private WithEvents ReplaceAllButton As KryptonButton
    Private WithEvents ReplaceOneButton As KryptonButton
    Private WithEvents OverrideValueCheckBox As KryptonCheckBox
    Private WithEvents OverrideKeyCheckBox As KryptonCheckBox
    Private WithEvents ReplaceLabel As KryptonLabel
    Private WithEvents ReplaceKeyLabel As KryptonLabel
    Private WithEvents OptionsGroup As KryptonHeaderGroup
    Private WithEvents ResultsGroup As KryptonHeaderGroup
    Private Shadows WithEvents ContextMenu As ContextMenuHost
    Private WithEvents ToolTip As ContextHelper
    Private WithEvents TopPanel As KryptonPanel
    Private WithEvents StatusText As Label
    Private WithEvents BottomPanel As KryptonPanel
    Private WithEvents HintText As Label

    ''' <summary>
    ''' FormRegistry.Localize rewrites these arrays in the constructor and FormRegistry.Release is
    ''' passed the same arrays on close, so their element count and order must stay fixed.
    ''' </summary>
    Private Messages As String() = {"Có gì đó không đúng ở phần 'Lựa chọn tìm' , bạn coi lại đi"}
    ''' <summary>
    ''' Three numbered labels, localized under the LookAtStrings key.
    ''' </summary>
    Private ItemLabels As String() = {"1. Khóa", "2. Tên Value", "3. Dữ liệu"}
    Private _checkedNodes As New List(Of TreeNode)
    Private _errorProvider As New ValidationErrorProvider
    ''' <summary>
    ''' Built once from the startup folder, so the path is fixed for the life of the form.
    ''' </summary>
    Private _backupFolder As String = AppPaths.StartupFolder & "\Data\RegSearchReplaceBackup"

    ''' <summary>
    ''' Settings are written before the base OnFormClosed runs, while the check boxes and list view
    ''' still hold the user's last choices.
    ''' </summary>
    Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' Registry.SetValue stores a Boolean as its text "True" or "False", which is why
        ' LoadSettings converts each value back with CBool.
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "IncludeSubKeys", CK_IncludeSubKeys.Checked)
        ' The value is stored inverted as IgnoreCase, and LoadSettings inverts it again on read,
        ' so the round trip keeps the check box state.
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "IgnoreCase", Not CK_CaseSensitive.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "MatchWhole", CK_MatchWhole.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchKey", CK_Key.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchValue", CK_Value.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchData", CK_Data.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchSz", CK_Sz.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchExSz", CK_ExpandedSz.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchMtSz", CK_MultiSz.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchDw", CK_DWord.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchQw", CK_QWord.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchBin", CK_Binary.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "AutoBackup", Ck_Backup.Checked)
        ' LoadSettings reads IgnoredKey back only when it exists as a multi-string value; any
        ' other stored kind is skipped on load.
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "IgnoredKey", Helpers.GetItemTexts(ResultsListView))

        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "OverrideKey", OverrideKeyCheckBox.Checked)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "OverrideValue", OverrideValueCheckBox.Checked)


        ' Pairs with the FormRegistry.Localize calls in the constructor for the same two arrays.
        FormRegistry.Release(Messages)
        FormRegistry.Release(ItemLabels)

        MyBase.OnFormClosed(e)
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ContextMenu.BuildItems()
        ContextMenu.UpdateItems()

        ' Localizes the arrays in place, so Messages and ItemLabels must already be filled before
        ' this call.
        FormRegistry.Localize(Messages, "MiscTools.RegistrySearchReplace.Strings")
        FormRegistry.Localize(ItemLabels, "MiscTools.RegistrySearchReplace.LookAtStrings")

        ' The form is registered before ApplyLanguage runs, so the language pass can reach it.
        FormRegistry.AddForm(Me)
        FormRegistry.ApplyLanguage()

        ' Both selectors start on their first entry; the scope index is what OnScopeChanged later
        ' casts to SearchScope.
        Cb_LookAt.SelectedIndex = 0
        MainTabControl.SelectedIndex = 0
        ContextMenu.UpdateItems()
        ListViewGrouper.Enable(BackupListView)
        ListViewGrouper.Enable(ResultsListView)
        ' The found list can be grouped by key or by type; the other two lists use the grouper's
        ' defaults.
        ListViewGrouper.Enable(FoundListView, ListViewGrouper.ListGroupMode.ByKey, ListViewGrouper.ListGroupMode.ByType)
        ' The order of these Add calls fixes the image indices: Folder 0, File 1, SZ 2, Bin 3.
        ResultsImageList.Images.Add(ImageResources.Folder)
        ResultsImageList.Images.Add(ImageResources.File)
        ResultsImageList.Images.Add(ImageResources.SZ)
        ResultsImageList.Images.Add(ImageResources.Bin)
        ' If the shell icon for .reg cannot be fetched, the error is swallowed and the form still
        ' opens, just without the "Reg" image key.
        Try
            ResultsImageList.Images.Add("Reg", FileIconProvider.GetIcon(".reg", True))
        Catch ex As Exception
        End Try
        ' Runs after the controls and image list exist, because it sets check boxes and adds list
        ' items.
        LoadSettings()
        LoadBackupList()
    End Sub
    ''' <summary>
    ''' Each option falls back to the default string passed to ReadValue when nothing is stored yet,
    ''' for example IncludeSubKeys starts checked and MatchWhole starts unchecked.
    ''' </summary>
    Private Sub LoadSettings()
        CK_IncludeSubKeys.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "IncludeSubKeys", "True"))
        ' With the "True" default, a first run leaves the case-sensitive box unchecked.
        CK_CaseSensitive.Checked = Not CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "IgnoreCase", "True"))
        CK_MatchWhole.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "MatchWhole", "False"))
        CK_Key.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchKey", "True"))
        CK_Value.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchValue", "True"))
        CK_Data.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchData", "True"))
        CK_Sz.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchSz", "True"))
        CK_ExpandedSz.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchExSz", "True"))
        CK_MultiSz.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchMtSz", "True"))
        CK_DWord.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchDw", "True"))
        CK_QWord.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchQw", "True"))
        CK_Binary.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "SearchBin", "True"))
        Ck_Backup.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "AutoBackup", "True"))
        OverrideKeyCheckBox.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "OverrideKey", "False"))
        OverrideValueCheckBox.Checked = CBool(InputValidator.ReadValue(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "OverrideValue", "False"))
        If InputValidator.ValueExists("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "IgnoredKey", Microsoft.Win32.RegistryValueKind.MultiString) Then
            ' The stored list is kept in AppState.KeyNameCache and also shown, one list item per
            ' string.
            AppState.KeyNameCache = CType(InputValidator.ReadValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\RegistrySearchReplace", "IgnoredKey"), String())
            For Each str As String In AppState.KeyNameCache
                Dim _Item As ListViewItem = ResultsListView.Items.Add(str)
                ' Image index 0 is the first image of the list view's image list.
                _Item.ImageIndex = 0
            Next
        End If

    End Sub
    ''' <summary>
    ''' The combo box order must match the SearchScope enum order, since the index is cast directly.
    ''' </summary>
    Private Sub OnScopeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        AppState.SearchScope = CType(Cb_LookAt.SelectedIndex, SearchScope)
        UpdateControlStates2()
        UpdateControlStates()
    End Sub
    Private Sub OnMatchChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateControlStates2()
    End Sub
    ''' <summary>
    ''' Picks the enabled state of the nine search check boxes from the Data box and the current
    ''' scope. Every branch passes True for the Data box, so it can always be toggled back. A scope
    ''' outside the three cases leaves all states as they were.
    ''' </summary>
    Private Sub UpdateControlStates2()

        ' With Data checked, Keys enables the key, value, data and three string-type boxes;
        ' ValueNames enables data, DWord and QWord; ValueContents enables data and Binary.
        If CK_Data.Checked Then

            Select Case AppState.SearchScope

                Case SearchScope.Keys

                    SetControlsEnabled(True, True, True, True, True, True, False, False, False)
                Case SearchScope.ValueNames

                    SetControlsEnabled(False, False, True, False, False, False, True, True, False)
                    ' Overrides the DWord flag set just above: 4294967295 is the largest unsigned
                    ' 32-bit number, so a NUD value of 5000000000 disables DWord while QWord stays
                    ' enabled.
                    CK_DWord.Enabled = (NUD.Value <= 4294967295D)
                Case SearchScope.ValueContents

                    SetControlsEnabled(False, False, True, False, False, False, False, False, True)
            End Select
        Else

            ' With Data unchecked every type box is disabled; only Keys also keeps the key and
            ' value boxes enabled.
            Select Case AppState.SearchScope

                Case SearchScope.Keys

                    SetControlsEnabled(True, True, True, False, False, False, False, False, False)
                Case SearchScope.ValueNames

                    SetControlsEnabled(False, False, True, False, False, False, False, False, False)
                Case SearchScope.ValueContents

                    SetControlsEnabled(False, False, True, False, False, False, False, False, False)
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Parameter order is key, value, data, sz, expanded sz, multi sz, DWord, QWord, binary;
    ''' callers pass positional Booleans, so a reordering here would silently swap boxes.
    ''' </summary>
    Private Sub SetControlsEnabled(ByVal _K As Boolean, ByVal _V As Boolean, ByVal _D As Boolean, ByVal _sz As Boolean, ByVal _Exp As Boolean, ByVal _Mt As Boolean, ByVal _Dw As Boolean, ByVal _qw As Boolean, ByVal _Bin As Boolean)
        CK_Key.Enabled = _K
        CK_Value.Enabled = _V
        CK_Data.Enabled = _D
        CK_Sz.Enabled = _sz
        CK_ExpandedSz.Enabled = _Exp
        CK_MultiSz.Enabled = _Mt
        CK_DWord.Enabled = _Dw
        CK_QWord.Enabled = _qw
        CK_Binary.Enabled = _Bin
    End Sub


End Class
