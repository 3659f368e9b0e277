' Lets the user manage shell namespace classes and file types from the registry, and adds four
' icon-layout tweak buttons. Most class handlers take the selected tab index as an index into
' listViews and read the ShellClass from each item's ColumnEntry tag. Copy fills the shared
' itemList, and the two paste handlers then register each listed class in the current tab's folder
' before reloading that tab. For file types, LoadFileTypes fills lvFileTypes and lvFavorites, and
' the selection handler records currentListView so SaveFileTypes writes to the list last selected.
' Fields where several selected types disagree show the messages(7) placeholder or an
' indeterminate check box, and saving skips those fields.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports ComponentFactory.Krypton.Toolkit
Imports c

Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class ComponentView
    Inherits System.Windows.Forms.UserControl
    Implements IPolicy, IPanelHost

    ''' <summary>
    ''' Removes each selected class from the folder recorded in its ColumnEntry, not from the folder
    ''' the tab index names, and drops its row; the class itself stays registered.
    ''' </summary>
    Private Sub RemoveFromLocation_Click(sender As Object, e As EventArgs)
        Dim ti As Integer = ExplorerTab.SelectedIndex
        If (listViews(ti).SelectedItems.Count = 0) Then Exit Sub
        ' Only tabs 0 to 3 hold namespace locations; higher tabs leave the handler before any
        ' change.
        If ti >= 4 Then Exit Sub

        Dim item As ListViewItem
        Dim shell As ShellClass
        For Each item In Me.listViews(ti).SelectedItems
            shell = DirectCast(item.Tag, ColumnEntry).Item
            shell.SetNamespaceState(DirectCast(item.Tag, ColumnEntry).Folder, ShellClass.NamespaceState.None)
            item.Remove()
        Next

    End Sub

    Private Sub DeleteClass_Click(sender As Object, e As EventArgs)
        Dim ti As Integer = ExplorerTab.SelectedIndex
        If (listViews(ti).SelectedItems.Count = 0) Then Exit Sub

        Dim item As ListViewItem
        Dim shell As ShellClass
        Dim folder As ShellClass.SpecialFolder
        ' The No button is the default, so pressing Enter cancels the deletion.
        If (MessageBox.Show(messages(4), "!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes) Then
            For Each item In Me.listViews(ti).SelectedItems
                shell = DirectCast(item.Tag, ColumnEntry).Item
                ' Before each class is deleted, its namespace state is cleared for every
                ' SpecialFolder value, so no registration is left behind.
                For Each folder In [Enum].GetValues(GetType(ShellClass.SpecialFolder))
                    shell.SetNamespaceState(folder, ShellClass.NamespaceState.None)
                Next folder
                shell.Delete()
            Next item
            ' All panels are rebuilt because a deleted class may have been listed on more than one
            ' tab.
            InitializePanels()
        End If
    End Sub

    Private Sub CopyClasses_Click(sender As Object, e As EventArgs)
        Dim ti As Integer = ExplorerTab.SelectedIndex
        Dim builder As StringBuilder
        Dim shell As ShellClass
        If (listViews(ti).SelectedItems.Count > 0) Then
            ' itemList is replaced, not appended to, so a later paste uses only the classes from
            ' this copy.
            itemList.Clear()
            builder = New StringBuilder()
            For Each lvi As ListViewItem In listViews(ti).SelectedItems
                shell = DirectCast(lvi.Tag, ColumnEntry).Item
                itemList.Add(shell)
                ' The clipboard gets one class id per line; pasting reads itemList, not the
                ' clipboard.
                builder.AppendLine(shell.ClassId)
            Next
            Clipboard.SetText(builder.ToString())
        End If
    End Sub

    Private Sub PasteForUser_Click(sender As Object, e As EventArgs)
        Dim ti As Integer = ExplorerTab.SelectedIndex
        If ti >= 4 Then Exit Sub
        ' loadingItems stays True while the tab reloads and is reset afterwards.
        loadingItems = True

        For Each curClip As ShellClass In itemList
            ' The tab index is cast straight to a SpecialFolder value, so tab order must match
            ' that enum's values for 0 to 3.
            curClip.SetNamespaceState(CType(ti, ShellClass.SpecialFolder), ShellClass.NamespaceState.UserOnly)
        Next
        LoadListView(ti)
        loadingItems = False
    End Sub

    Private Sub PasteForMachine_Click(sender As Object, e As EventArgs)
        Dim ti As Integer = ExplorerTab.SelectedIndex
        If ti >= 4 Then Exit Sub
        loadingItems = True

        For Each curClip As ShellClass In itemList
            ' Same as the user paste, but registers each copied class with MachineOnly state.
            curClip.SetNamespaceState(CType(ti, ShellClass.SpecialFolder), ShellClass.NamespaceState.MachineOnly)
        Next
        LoadListView(ti)
        loadingItems = False
    End Sub

    Private Sub ShowHelp_Click(sender As Object, e As EventArgs)
        MessageBox.Show(messages(5))
    End Sub

    Private Sub CreateDesktopFolders_Click(sender As Object, e As EventArgs)
        Dim ti As Integer = ExplorerTab.SelectedIndex
        For Each listItem As ListViewItem In listViews(ti).SelectedItems
            ' Each folder is named from the item text, a dot and the class id, for example "Tools"
            ' and "{…}" give "Tools.{…}" on the desktop; CreateDirectory does nothing if the
            ' folder already exists.
            IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & listItem.Text & "." & DirectCast(listItem.Tag, ColumnEntry).Item.ClassId)
        Next
        MessageBox.Show(messages(3))
    End Sub

    Private Sub HideClasses_Click(sender As Object, e As EventArgs)
        Dim ti As Integer = ExplorerTab.SelectedIndex
        For Each listItem As ListViewItem In listViews(ti).SelectedItems
            Dim entry As ColumnEntry = DirectCast(listItem.Tag, ColumnEntry)
            ' The class is only marked non-enumerated; its row stays in the list until the lists
            ' are reloaded.
            entry.Item.SetNonEnumerated(True)
        Next
    End Sub

    Private Sub ResetAllDisplayValues_Click(sender As Object, e As EventArgs)
        ' Walks list views 0 through 5 in turn, covering every item in each, not only selected
        ' ones.
        Dim ti As Integer = 0
        Do
            For Each listItem As ListViewItem In listViews(ti).Items
                Dim entry As ColumnEntry = DirectCast(listItem.Tag, ColumnEntry)
                Dim shell As ShellClass = entry.Item
                ' Removes the class's Explorer key, then clears its display values, in the same
                ' order as ResetDisplayValues_Click.
                shell.DeleteExplorerKey()
                shell.ClearDisplayValues()
            Next listItem
            ti += 1
        Loop While (ti <= 5)
    End Sub

    Private Sub OpenInRegedit_Click(sender As Object, e As EventArgs)
        Dim ti As Integer = ExplorerTab.SelectedIndex
        If listViews(ti).SelectedItems.Count > 0 Then
            ' With several items selected, only the first is opened.
            Dim entry As ColumnEntry = DirectCast(listViews(ti).SelectedItems(0).Tag, ColumnEntry)
            RegeditHelper.Navigate(entry.Item.KeyPath)
        End If
    End Sub

    ''' <summary>
    ''' Shared by the class lists; sender is whichever list changed.
    ''' </summary>
    Private Sub ClassList_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim lv As ListView = DirectCast(sender, ListView)
        Dim boxes As KryptonTextBox()
        ' Details are shown only for exactly one selection; none or several selections clear all
        ' six boxes and the preview.
        If lv.SelectedItems.Count = 1 Then
            Me.ShowClassDetails(DirectCast(lv.SelectedItems(0).Tag, ColumnEntry).Item)
        Else
            boxes = New KryptonTextBox() {txtDisplayName, txtLocalizedName, txtExplorerName, txtInfoTip, txtIcon, txtExplorerIcon}
            For Each box As KryptonTextBox In boxes
                box.Clear()
            Next
            classPreview.ResetView()
        End If
    End Sub

    Private Sub ShowClassDetails(shell As ShellClass)
        txtDisplayName.Text = shell.DisplayName
        txtLocalizedName.Text = shell.LocalizedName
        txtExplorerName.Text = shell.ExplorerDisplayName
        txtInfoTip.Text = shell.InfoTip
        txtIcon.Text = shell.DefaultIcon
        txtExplorerIcon.Text = shell.ExplorerDefaultIcon
        classPreview.ShowClass(shell, False)
    End Sub

    Private Sub HideClassById_Click(sender As Object, e As EventArgs)
        ' A braced GUID is 38 characters (2 braces, 32 hex digits, 4 hyphens); the pattern also
        ' matches 38 characters, so the length check forces the unanchored regex to cover the
        ' whole text.
        If txtClassId.Text.Length = 38 AndAlso Regex.IsMatch(txtClassId.Text, "{[0-9a-fA-F]{8}-([0-9a-fA-F]{4}-){3}[0-9a-fA-F]{12}}") Then
            Dim shell As New ShellClass(txtClassId.Text, False, True)
            shell.SetNonEnumerated(True)
            SystemHelper.ResourceCache.Clear()
        Else
            ' Invalid input flags the text box with error code 1 instead of showing a dialog.
            SystemHelper.ResourceCache.SetError(txtClassId, 1)
        End If
    End Sub

    Private Sub UnhideClasses_Click(sender As Object, e As EventArgs)
        If lvHidden.SelectedItems.Count = 0 Then Exit Sub
        For Each item As ListViewItem In lvHidden.SelectedItems
            ' The hidden flag is cleared before the row is removed, and LoadAllLists then shows
            ' the class again in its normal lists.
            DirectCast(item.Tag, ColumnEntry).Item.SetNonEnumerated(False)
            item.Remove()
        Next
        LoadAllLists()
    End Sub

    Private Sub BrowseIcon_Click(sender As Object, e As EventArgs)
        If (SystemHelper.ConfigStore.ShowDialog() = DialogResult.OK) Then txtIcon.Text = SystemHelper.ConfigStore.GetIconPath()
    End Sub

    Private Sub BrowseExplorerIcon_Click(sender As Object, e As EventArgs)
        If (SystemHelper.ConfigStore.ShowDialog() = DialogResult.OK) Then txtExplorerIcon.Text = SystemHelper.ConfigStore.GetIconPath()
    End Sub

    Private Sub SaveClassDetails_Click(sender As Object, e As EventArgs)
        Dim ti As Integer = ExplorerTab.SelectedIndex
        If listViews(ti).SelectedItems.Count = 0 Then Exit Sub
        ' Saves to the first selected item only, matching the single item whose details
        ' ClassList_SelectedIndexChanged shows.
        Dim shell As ShellClass = DirectCast(listViews(ti).SelectedItems(0).Tag, ColumnEntry).Item
        shell.DisplayName = Me.txtDisplayName.Text
        shell.LocalizedName = Me.txtLocalizedName.Text
        shell.ExplorerDisplayName = txtExplorerName.Text
        shell.InfoTip = txtInfoTip.Text
        shell.DefaultIcon = txtIcon.Text
        shell.ExplorerDefaultIcon = txtExplorerIcon.Text
    End Sub

    Private Sub ResetDisplayValues_Click(sender As Object, e As EventArgs)
        Dim ti As Integer = ExplorerTab.SelectedIndex
        For Each listItem As ListViewItem In listViews(ti).SelectedItems
            Dim entry As ColumnEntry = DirectCast(listItem.Tag, ColumnEntry)
            Dim shell As ShellClass = entry.Item
            shell.DeleteExplorerKey()
            shell.ClearDisplayValues()
        Next
    End Sub

    Private Sub CreateClass_Click(sender As Object, e As EventArgs)
        Dim command, infoTip, classId, defaultIcon As String
        Dim displayName As String = classEditor.DisplayName
        infoTip = classEditor.InfoTip
        command = classEditor.Command
        defaultIcon = classEditor.IconPath

        ' Checks run in order: display name, then command, then at least one location; the first
        ' failure stops creation.
        If (displayName.Length = 0) Then
            SystemHelper.ResourceCache.SetError(classEditor.DisplayNameBox, 0)
            Exit Sub
        End If
        If (command.Length = 0) Then
            SystemHelper.ResourceCache.SetError(classEditor.CommandBox, 0)
            Exit Sub
        End If
        If (Not Me.chkComputer.Checked And Not chkNetwork.Checked And Not chkDesktop.Checked And Not chkControlPanel.Checked) Then
            MessageBox.Show(messages(2))
            Exit Sub
        End If

        ' Builds an id with all-zero groups except the last six digits, for example a random 42
        ' gives "{00000000-0000-0000-0000-000000000042}". Next(0, 999999) gives values 0 to
        ' 999998.
        classId = "{00000000-0000-0000-0000-000000" & New Random().Next(0, 999999).ToString().PadLeft(6, "0"c) & "}"
        Dim shell As ShellClass = ShellClass.CreateClass(classId, Me.chkKey.Checked, command)
        shell.DisplayName = displayName
        shell.InfoTip = infoTip
        ' With no icon given, an .exe command supplies its own first icon (",0"); any other
        ' command, or any exception while checking, falls back to Explorer.exe in the Windows
        ' folder.
        If (defaultIcon.Length = 0) Then
            Try
                If String.Equals(IO.Path.GetExtension(ControlBinder.GetFileName(command)), ".exe", StringComparison.OrdinalIgnoreCase) Then
                    ' Writing back to classEditor.IconPath shows the chosen icon in the editor as
                    ' well.
                    classEditor.IconPath = ControlBinder.GetFileName(command) & ",0"
                Else
                    classEditor.IconPath = RegistryRedirector.WindowsFolderPath & "\Explorer.exe,0"
                End If
                defaultIcon = classEditor.IconPath

            Catch ex As Exception
                defaultIcon = RegistryRedirector.WindowsFolderPath & "\Explorer.exe,0"
            End Try
        End If
        shell.DefaultIcon = defaultIcon

        ' Every checked location gets the same state: UserOnly unless chkMachine is checked.
        Dim state As ShellClass.NamespaceState = ShellClass.NamespaceState.UserOnly
        If Me.chkMachine.Checked Then
            state = ShellClass.NamespaceState.MachineOnly
        End If
        If Me.chkDesktop.Checked Then
            shell.SetNamespaceState(ShellClass.SpecialFolder.Desktop, state)
        End If
        If Me.chkComputer.Checked Then
            shell.SetNamespaceState(ShellClass.SpecialFolder.MyComputer, state)
        End If
        If Me.chkNetwork.Checked Then
            shell.SetNamespaceState(ShellClass.SpecialFolder.NetworkNeighborhood, state)
        End If
        If Me.chkControlPanel.Checked Then
            shell.SetNamespaceState(ShellClass.SpecialFolder.ControlPanel, state)
        End If

        LoadAllLists()
    End Sub

    Private Sub chkKey_CheckedChanged(sender As Object, e As EventArgs)
        ' Switching the key mode clears the command and display name so values entered for one
        ' mode do not carry over.
        CommandEditorForm.Instance.SetCommand("")
        classEditor.DisplayName = ""
        classEditor.UseKey = chkKey.Checked
    End Sub

    Private Sub LoadFileTypes()

        lvFileTypes.BeginUpdate()
        lvFileTypes.Items.Clear()
        lvFavorites.Items.Clear()
        imgFileTypes.Images.Clear()
        ' Opens the Classes key read-only; if it can't be opened, the lists stay empty except for
        ' favorites.
        Dim classesRegistryKey As RegistryKey = RegistryHelper.OpenKey(RegistryRedirector.LocalMachineSoftware & "Classes", False)
        If (classesRegistryKey IsNot Nothing) Then

            ' These fixed class names are listed first, ahead of the extension keys.
            For Each FfType As String In
                {"AllFilesystemObjects", "*",
                 "Drive", "Directory",
                 "Folder", "Directory\Background"}

                Dim FfItem As ShellClass = Nothing

                Try
                    FfItem = New ShellClass(FfType, True, False)
                Catch ex As Security.SecurityException
                    ' A class that throws SecurityException is left out of the list.
                    Continue For
                End Try

                Dim Item As ListViewItem = lvFileTypes.Items.Add(FfType)
                Item.SubItems.Add(FfItem.DisplayName)

                ' A row whose icon can't be loaded or added keeps no image key but is still
                ' listed.
                Using newBitmap As Icon = ExplorerRestarter.IconFromString(FfItem.DefaultIcon, True)
                    If (Not newBitmap Is Nothing) Then
                        Try
                            Me.imgFileTypes.Images.Add(FfType, newBitmap)
                            Item.ImageKey = FfType
                        Catch ex As Exception

                        End Try
                    End If
                End Using
            Next

            For Each FfType As String In classesRegistryKey.GetSubKeyNames()

                ' Names that sort before "." (such as "*") are skipped. The loop stops at the
                ' first name whose first character sorts after ".", so only a run of extension
                ' keys is read, and this depends on the subkey names arriving in sorted order.
                If FfType.Length = 0 OrElse FfType(0) < "."c Then
                    Continue For
                End If
                If FfType(0) > "."c Then
                    Exit For
                End If

                Dim FfItem As ShellClass = Nothing
                Try
                    ' Extensions are opened with the third argument True, where the fixed names
                    ' above use False.
                    FfItem = New ShellClass(FfType, True, True)
                Catch ex As Security.SecurityException
                    Continue For
                End Try

                Dim Item As ListViewItem = lvFileTypes.Items.Add(FfType)
                Item.SubItems.Add(FfItem.DisplayName)

                Using newBitmap As Icon = ExplorerRestarter.IconFromString(FfItem.DefaultIcon, True)
                    If (Not newBitmap Is Nothing) Then
                        Try
                            Me.imgFileTypes.Images.Add(FfType, newBitmap)
                            Item.ImageKey = FfType
                        Catch ex As Exception
                        End Try
                    End If
                End Using
            Next
            classesRegistryKey.Close()
        End If

        lvFileTypes.EndUpdate()
        Try
            ' Favorites are read as a string array from the FileType settings key; a missing value
            ' or any exception leaves lvFavorites empty, as it was cleared above.
            Dim favorites() As String = RegistryHelper.GetValue(Of String())(AppInfo.Instance.Settings.RegistryKeyPath & "\FileType", "Favorites", Nothing)
            If (favorites Is Nothing OrElse favorites.Length = 0) Then Return

            For Each item As ListViewItem In lvFileTypes.Items
                ' Matching ignores case, and each favorite is a clone of its lvFileTypes row, so
                ' it keeps the same text, subitems and image key.
                If ControlBinder.Contains(favorites, item.Text, StringComparison.CurrentCultureIgnoreCase) Then
                    lvFavorites.Items.Add(item.Clone())
                End If
            Next
            Return
        Catch
        End Try

    End Sub

    Private Sub AddFavorite_Click(sender As Object, e As EventArgs)
        For Each item As ListViewItem In lvFileTypes.SelectedItems
            ' Clones are added without a duplicate check, so adding the same type twice lists it
            ' twice.
            lvFavorites.Items.Add(item.Clone())
        Next
    End Sub

    Private Sub RemoveFavorite_Click(sender As Object, e As EventArgs)
        For Each item As ListViewItem In lvFavorites.SelectedItems
            item.Remove()
        Next
    End Sub

    Private Sub FileTypeList_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim lv As ListView = DirectCast(sender, ListView)
        ' Remembered so SaveFileTypes writes to whichever list, types or favorites, holds the
        ' selection being edited.
        currentListView = lv
        Dim count As Integer = lv.SelectedItems.Count
        Select Case count
            Case 0
                txtTypeName.Clear()
                txtTypeIcon.Clear()
                txtTypeInfoTip.Clear()
                txtTypeQuickTip.Clear()
                txtTypeTileInfo.Clear()
                chkIsShortcut.Checked = False
                chkNeverShowExt.Checked = False
                chkAlwaysShowExt.Checked = False
                fileTypePreview.ResetView()
            Case 1

                Dim curItem As String = lv.SelectedItems(0).Text
                ' One selection shows that type's values and its preview.
                Dim shell As New ShellClass(curItem, True, True)

                txtTypeName.Text = shell.DisplayName
                txtTypeIcon.Text = shell.DefaultIcon
                txtTypeInfoTip.Text = shell.InfoTip
                txtTypeQuickTip.Text = shell.QuickTip
                txtTypeTileInfo.Text = shell.TileInfo
                chkIsShortcut.Checked = shell.IsShortcut
                chkNeverShowExt.Checked = shell.NeverShowExt
                chkAlwaysShowExt.Checked = shell.AlwaysShowExt
                fileTypePreview.ShowClass(shell, False)
            Case Is > 1

                ' Several selections show values they all share; fields that differ show the
                ' messages(7) placeholder, and check boxes that differ show Indeterminate.
                Dim multiRvi As MultiItemToTextboxHelper = ListItemToTextBox(lv.SelectedItems)

                txtTypeName.Text = multiRvi.DisplayName
                txtTypeIcon.Text = multiRvi.DefaultIcon
                txtTypeInfoTip.Text = multiRvi.InfoTip
                txtTypeQuickTip.Text = multiRvi.QuickTip
                txtTypeTileInfo.Text = multiRvi.TileInfo
                chkIsShortcut.CheckState = multiRvi.ShortcutState
                chkNeverShowExt.CheckState = multiRvi.NeverShowExtState
                chkAlwaysShowExt.CheckState = multiRvi.AlwaysShowExtState
                fileTypePreview.ResetView()
        End Select
    End Sub

    Private Sub DeleteFileType_Click(sender As Object, e As EventArgs)
        If (MessageBox.Show("!!!", "!!!", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK) Then

            For Each items As ListViewItem In lvFileTypes.SelectedItems
                ' Only entries starting with "." are deleted; selected fixed names such as
                ' "Folder" stay and keep their rows.
                If (items.Text.StartsWith(".")) Then
                    Dim DelDetail As New ShellClass(items.Text, True, True)

                    DelDetail.Delete()
                    items.Remove()
                End If
            Next items
        End If
    End Sub

    Private Sub CreateFileType_Click(sender As Object, e As EventArgs)
        Dim key As String = txtNewType.Text
        If key.Length = 0 Then
            SystemHelper.ResourceCache.SetError(txtNewType, 0)
        ElseIf Not RegistryHelper.KeyExists(RegistryRedirector.LocalMachineSoftware & "Classes\" & key) Then
            RegistryRedirector.OpenKeyTracked(RegistryRedirector.LocalMachineSoftware & "Classes\" & key, True)
            lvFileTypes.Items.Add(key)
        End If
    End Sub

    Private Function ListItemToTextBox(lvic As ListView.SelectedListViewItemCollection) As MultiItemToTextboxHelper
        Dim ret As New MultiItemToTextboxHelper()
        ' -1 is not a CheckState member; it marks "no item seen yet" for AddBool.
        ret.ShortcutState = CType(-1, CheckState)
        ret.NeverShowExtState = CType(-1, CheckState)
        ret.AlwaysShowExtState = CType(-1, CheckState)

        For Each lvi As ListViewItem In lvic
            Dim shell As New ShellClass(lvi.Text, True, True)

            AddString(ret.DisplayName, shell.DisplayName)
            AddString(ret.DefaultIcon, shell.DefaultIcon)
            AddString(ret.InfoTip, shell.InfoTip)
            AddString(ret.QuickTip, shell.QuickTip)
            AddString(ret.TileInfo, shell.TileInfo)

            AddBool(ret.ShortcutState, shell.IsShortcut)
            AddBool(ret.NeverShowExtState, shell.NeverShowExt)
            AddBool(ret.AlwaysShowExtState, shell.AlwaysShowExt)

        Next

        Return ret
    End Function

    ''' <summary>
    ''' Merges one more item's value into current: Nothing takes the value, a matching value leaves
    ''' it, and a differing one switches it to the messages(7) placeholder, which never changes
    ''' after that. For example "A" then "A" stays "A", but "A" then "B" becomes the placeholder.
    ''' </summary>
    Private Sub AddString(ByRef current As String, value As String)
        If (current = messages(7)) Then Exit Sub
        If (current Is Nothing) Then
            current = value
            Exit Sub
        End If
        If (current <> value) Then
            current = messages(7)
        End If
    End Sub

    ''' <summary>
    ''' Merges a flag the same way as AddString. The -1 start takes the BoolToInt result cast to a
    ''' CheckState, an equal later value keeps it, and a different one turns it Indeterminate for
    ''' good. For example True then False ends Indeterminate.
    ''' </summary>
    Private Sub AddBool(ByRef current As CheckState, value As Boolean)
        If (current = CheckState.Indeterminate) Then
            Exit Sub
        End If
        If (current = CType(-1, CheckState)) Then
            current = CType(SystemHelper.BoolToInt(value), CheckState)
            Exit Sub
        End If
        If (current <> SystemHelper.BoolToInt(value)) Then
            current = CheckState.Indeterminate
        End If
    End Sub

    Private Sub BrowseTypeIcon_Click(sender As Object, e As EventArgs)
        If (SystemHelper.ConfigStore.ShowDialog() = DialogResult.OK) Then txtTypeIcon.Text = SystemHelper.ConfigStore.GetIconPath()
    End Sub

    Private Sub EditInfoTip_Click(sender As Object, e As EventArgs)
        invokeInput(txtTypeInfoTip)
    End Sub

    Private Sub EditQuickTip_Click(sender As Object, e As EventArgs)
        invokeInput(txtTypeQuickTip)
    End Sub

    Private Sub EditTileInfo_Click(sender As Object, e As EventArgs)
        invokeInput(txtTypeTileInfo)
    End Sub

    Private Sub invokeInput(ByVal text As KryptonTextBox)
        ' The box changes only when the selector dialog returns OK.
        If (ShellInfoTipSelectorForm.Instance.ShowProperties(text.Text) = DialogResult.OK) Then text.Text = ShellInfoTipSelectorForm.Instance.SelectedText
    End Sub

    Private Sub SaveFileTypes_Click(sender As Object, e As EventArgs)
        ' The placeholder text marks fields that were mixed across the selection; those fields are
        ' not written, so each type keeps its own value.
        Dim nul As String = messages(7)
        ' currentListView is only set by the selection handler, so saving needs a selection to
        ' have been made first.
        For Each item As ListViewItem In Me.currentListView.SelectedItems
            Dim shell As New ShellClass(item.Text, True, True)

            If (Me.txtTypeName.Text <> nul) Then shell.DisplayName = Me.txtTypeName.Text
            If (Me.txtTypeIcon.Text <> nul) Then shell.DefaultIcon = Me.txtTypeIcon.Text
            If (Me.txtTypeInfoTip.Text <> nul) Then shell.InfoTip = Me.txtTypeInfoTip.Text
            If (Me.txtTypeQuickTip.Text <> nul) Then shell.QuickTip = Me.txtTypeQuickTip.Text
            If (Me.txtTypeTileInfo.Text <> nul) Then shell.TileInfo = Me.txtTypeTileInfo.Text

            ' An Indeterminate check box means the selected types differed and the user has not
            ' set it, so that flag is left unchanged.
            If (Me.chkIsShortcut.CheckState <> CheckState.Indeterminate) Then shell.IsShortcut = Me.chkIsShortcut.Checked
            If (Me.chkNeverShowExt.CheckState <> CheckState.Indeterminate) Then shell.NeverShowExt = Me.chkNeverShowExt.Checked
            If (Me.chkAlwaysShowExt.CheckState <> CheckState.Indeterminate) Then shell.AlwaysShowExt = Me.chkAlwaysShowExt.Checked
        Next

    End Sub

    Public Sub SaveFavorites()
        ' Nothing is written unless selectionBusy is True.
        If Not selectionBusy Then Exit Sub

        Dim fts As New List(Of String)
        For Each lvi As ListViewItem In Me.lvFavorites.Items
            fts.Add(lvi.Text)
        Next
        ' A string array is written through Registry.SetValue as a multi-string value, in list
        ' order.
        Registry.SetValue(AppInfo.Instance.Settings.RegistryKeyPath & "\FileType", "Favorites", fts.ToArray())
    End Sub

    Private Sub MultiValueBox_Enter(sender As Object, e As EventArgs)
        Dim box As KryptonTextBox = DirectCast(sender, KryptonTextBox)
        ' Clears the placeholder when the box is entered. If the box is then left empty, saving
        ' writes an empty value to every selected type instead of skipping the field.
        If (box.Text = messages(7)) Then
            box.Clear()
        End If
    End Sub

    Private Sub WriteValue(value As Boolean) Implements IPolicy.WriteValue
    End Sub

    Private Sub RevertIconSettings_Click(sender As Object, e As EventArgs)
        ' Reloads each of the four icon tweaks into its control, discarding unsaved edits.
        SystemHelper.Tweaks.IconScale.ReadControl()
        SystemHelper.Tweaks.IconWidth.ReadControl()
        SystemHelper.Tweaks.IconHeight.ReadControl()
        SystemHelper.Tweaks.IconSpacing.ReadControl()
    End Sub

    Private Sub ApplyIconSettings_Click(sender As Object, e As EventArgs)
        ' Applies the same four tweaks in the same order, each with Apply(True).
        SystemHelper.Tweaks.IconScale.Apply(True)
        SystemHelper.Tweaks.IconWidth.Apply(True)
        SystemHelper.Tweaks.IconHeight.Apply(True)
        SystemHelper.Tweaks.IconSpacing.Apply(True)
    End Sub
End Class
End Namespace
