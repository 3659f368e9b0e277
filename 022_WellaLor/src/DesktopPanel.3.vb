' Handles the user actions of a desktop-customisation panel: registry class entries grouped by
' category tabs, file-type keys under the Classes root, a favourites list and four hardware
' tweaks. Each list item's Tag holds an ItemTag pairing an entry with its category, so the
' handlers can reach the RegistryClassEntry behind a row. Copy fills CopiedEntries, and the enable
' and disable handlers later apply those entries to the current tab. For file types, selection
' fills the edit boxes, merging differing values into the marker text Messages(7) or an
' indeterminate check. Save then writes back only the fields that do not hold those markers.
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.Win32

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend NotInheritable Class DesktopPanel
	Inherits UserControl
	Implements IActivatable, IOptionsPage

	Partial Private Structure ItemTag
		''' <summary>
		''' Keeps the category with the entry so that removing the row clears only the state for
		''' that one category.
		''' </summary>
		Public Sub New(ByVal groupValue As RegistryClassEntry.EntryCategory, ByVal entry As RegistryClassEntry)
			Group = groupValue
			Item2 = entry
		End Sub
	End Structure

	''' <summary>
	''' Clears the current tab's category state on each selected entry and drops its row. Tabs 4 and
	''' up are not category tabs, so they are left alone.
	''' </summary>
	Private Sub RemoveSelectedEntries(ByVal sender As Object, ByVal e As EventArgs)

		Dim index = EntryTabs.SelectedIndex
		If TabLists(index).SelectedItems.Count = 0 Then Return
		If index >= 4 Then Return

		For Each item As ListViewItem In TabLists(index).SelectedItems
			Dim entry As RegistryClassEntry = CType(item.Tag, ItemTag).Item2
			entry.SetState(CType(item.Tag, ItemTag).Group, RegistryClassEntry.EntryState.None)
			item.Remove()
		Next
	End Sub

	''' <summary>
	''' Clears every category state and deletes each selected entry. It asks first, with No as the
	''' default button, then reloads the icons so the lists show what is left.
	''' </summary>
	Private Sub ResetSelectedEntries(ByVal sender As Object, ByVal e As EventArgs)

		Dim index = EntryTabs.SelectedIndex
		If TabLists(index).SelectedItems.Count = 0 Then Return

		If MessageBox.Show(Messages(4), "!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Return

		For Each item As ListViewItem In TabLists(index).SelectedItems
			Dim entry As RegistryClassEntry = CType(item.Tag, ItemTag).Item2
			' Walks every value of EntryCategory, so the entry is switched off in all groups and
			' not only in the visible tab.
			For Each category As RegistryClassEntry.EntryCategory In [Enum].GetValues(GetType(RegistryClassEntry.EntryCategory))
				entry.SetState(category, RegistryClassEntry.EntryState.None)
			Next
			entry.Delete()
		Next
		LoadIconsAsync()
	End Sub

	''' <summary>
	''' Acts as the copy half of copy and apply: the selected entries are kept in CopiedEntries, and
	''' their CLSIDs go to the clipboard, one per line.
	''' </summary>
	Private Sub CopySelectedEntries(ByVal sender As Object, ByVal e As EventArgs)

		Dim index = EntryTabs.SelectedIndex
		If TabLists(index).SelectedItems.Count = 0 Then Return

		' Clearing first means the enable and disable handlers act only on the latest copy.
		CopiedEntries.Clear()
		Dim builder As New System.Text.StringBuilder
		For Each item As ListViewItem In TabLists(index).SelectedItems
			Dim entry As RegistryClassEntry = CType(item.Tag, ItemTag).Item2
			CopiedEntries.Add(entry)
			builder.AppendLine(entry.Clsid)
		Next
		Clipboard.SetText(builder.ToString)
	End Sub

	''' <summary>
	''' Applies the copied entries to the current tab's category as Enabled. The tab index is cast
	''' straight to EntryCategory, so tabs 0 to 3 must follow that enum's order.
	''' </summary>
	Private Sub EnableTabEntries(ByVal sender As Object, ByVal e As EventArgs)

		Dim index = EntryTabs.SelectedIndex
		If index >= 4 Then Return
		' Stays True while LoadItems rebuilds the tab, so code that reads IsUpdating can tell a
		' rebuild is running.
		IsUpdating = True

		For Each entry As RegistryClassEntry In CopiedEntries
			entry.SetState(CType(index, RegistryClassEntry.EntryCategory), RegistryClassEntry.EntryState.Enabled)
		Next

		LoadItems(index)
		IsUpdating = False
	End Sub

	''' <summary>
	''' Same as EnableTabEntries, but each copied entry is marked Disabled in the current tab's
	''' category.
	''' </summary>
	Private Sub DisableTabEntries(ByVal sender As Object, ByVal e As EventArgs)

		Dim index = EntryTabs.SelectedIndex
		If index >= 4 Then Return
		IsUpdating = True

		For Each entry As RegistryClassEntry In CopiedEntries
			entry.SetState(CType(index, RegistryClassEntry.EntryCategory), RegistryClassEntry.EntryState.Disabled)
		Next

		LoadItems(index)
		IsUpdating = False
	End Sub

	Private Sub ShowHelpMessage(ByVal sender As Object, ByVal e As EventArgs)

		MessageBox.Show(Messages(5))
	End Sub

	''' <summary>
	''' Makes one desktop folder per selected row, named "&lt;row text&gt;.&lt;CLSID&gt;". Explorer
	''' shows a folder whose name ends in a bracketed CLSID as that class's shell folder.
	''' </summary>
	Private Sub ExportSelectedToDesktop(ByVal sender As Object, ByVal e As EventArgs)

		Dim index = EntryTabs.SelectedIndex
		For Each item As ListViewItem In TabLists(index).SelectedItems
			IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & item.Text & "." & CType(item.Tag, ItemTag).Item2.Clsid)
		Next
		MessageBox.Show(Messages(3))
	End Sub

	Private Sub EnableSelectedEntries(ByVal sender As Object, ByVal e As EventArgs)

		Dim index = EntryTabs.SelectedIndex
		For Each item As ListViewItem In TabLists(index).SelectedItems
			Dim selectedTag = CType(item.Tag, ItemTag)
			selectedTag.Item2.SetEnabled(True)
		Next
	End Sub

	''' <summary>
	''' Visits every row of list indices 0 to 5, drops pending edits and reloads each entry from its
	''' stored values.
	''' </summary>
	Private Sub ResetAllTabs(ByVal sender As Object, ByVal e As EventArgs)

		For index = 0 To 5
			For Each item As ListViewItem In TabLists(index).Items
				Dim entry As RegistryClassEntry = CType(item.Tag, ItemTag).Item2
				entry.ClearChanges()
				entry.Reload()
			Next
		Next
	End Sub

	''' <summary>
	''' Opens only the first selected entry's key path, even when several rows are selected.
	''' </summary>
	Private Sub OpenSelectedPath(ByVal sender As Object, ByVal e As EventArgs)

		Dim index = EntryTabs.SelectedIndex
		If TabLists(index).SelectedItems.Count <= 0 Then Return

		Dim selectedTag = CType(TabLists(index).SelectedItems(0).Tag, ItemTag)
		ExplorerLauncher.Open(selectedTag.Item2.KeyPath)
	End Sub

	''' <summary>
	''' With exactly one row selected, the edit boxes and preview show that entry. With none or
	''' several, everything is cleared so no entry's values are left showing.
	''' </summary>
	Private Sub OnEntrySelectionChanged(ByVal sender As Object, ByVal e As EventArgs)

		Dim list = CType(sender, ListView)
		If list.SelectedItems.Count = 1 Then
			LoadEntryIntoFields(CType(list.SelectedItems(0).Tag, ItemTag).Item2)
		Else
			Dim boxes() As KryptonTextBox = {EntryNameTextBox, EntryTipTextBox, EntryLocalizedNameTextBox, EntryDescriptionTextBox, EntryIconTextBox, EntryTargetTextBox}
			For Each box As KryptonTextBox In boxes
				box.Clear()
			Next
			EntryPreview.ClearEntry()
		End If
	End Sub

	Private Sub LoadEntryIntoFields(ByVal entry As RegistryClassEntry)
		EntryNameTextBox.Text = entry.Name
		EntryTipTextBox.Text = entry.InfoTip
		EntryLocalizedNameTextBox.Text = entry.LocalizedName
		EntryDescriptionTextBox.Text = entry.Description
		EntryIconTextBox.Text = entry.Icon
		EntryTargetTextBox.Text = entry.Target
		EntryPreview.ShowEntry(entry, False)
	End Sub

	''' <summary>
	''' Accepts only braced GUID text. 38 characters are 32 hex digits plus 4 hyphens plus 2 braces.
	''' Valid text builds an entry for that CLSID and enables it; otherwise error 1 is flagged on
	''' the box.
	''' </summary>
	Private Sub ValidateGuidText(ByVal sender As Object, ByVal e As EventArgs)

		If GuidTextBox.Text.Length = 38 AndAlso
		System.Text.RegularExpressions.Regex.IsMatch(GuidTextBox.Text, "{[0-9a-fA-F]{8}-([0-9a-fA-F]{4}-){3}[0-9a-fA-F]{12}}") Then

			Dim entry As New RegistryClassEntry(GuidTextBox.Text, False, True)
			entry.SetEnabled(True)
			AppSettings.ErrorMarker.Clear()
		Else

			AppSettings.ErrorMarker.ShowError(GuidTextBox, 1)
		End If
	End Sub

	''' <summary>
	''' Disables each selected special-folder entry and removes its row, then rebuilds the list from
	''' the entries' current state.
	''' </summary>
	Private Sub DisableAndRemoveFavorites(ByVal sender As Object, ByVal e As EventArgs)

		If SpecialFolderList.SelectedItems.Count = 0 Then Return
		For Each item As ListViewItem In SpecialFolderList.SelectedItems

			DirectCast(item.Tag, ItemTag).Item2.SetEnabled(False)
			item.Remove()
		Next
		LoadSpecialFolders()
	End Sub

	''' <summary>
	''' Writes the chosen folder into the icon box. PickRightPath does the same for the target box.
	''' </summary>
	Private Sub PickLeftPath(ByVal sender As Object, ByVal e As EventArgs)

		If AppSettings.PathDialog.ShowDialog() = DialogResult.OK Then
			EntryIconTextBox.Text = AppSettings.PathDialog.SelectedPath
		End If
	End Sub

	Private Sub PickRightPath(ByVal sender As Object, ByVal e As EventArgs)

		If AppSettings.PathDialog.ShowDialog() = DialogResult.OK Then
			EntryTargetTextBox.Text = AppSettings.PathDialog.SelectedPath
		End If
	End Sub

	''' <summary>
	''' Copies the six edit boxes into the first selected entry. Each box is assigned, even if
	''' unchanged.
	''' </summary>
	Private Sub SaveFieldsToEntry(ByVal sender As Object, ByVal e As EventArgs)

		Dim index = EntryTabs.SelectedIndex
		If TabLists(index).SelectedItems.Count = 0 Then Return

		Dim selectedTag = CType(TabLists(index).SelectedItems(0).Tag, ItemTag)
		Dim entry As RegistryClassEntry = selectedTag.Item2
		entry.Name = EntryNameTextBox.Text
		entry.InfoTip = EntryTipTextBox.Text
		entry.LocalizedName = EntryLocalizedNameTextBox.Text
		entry.Description = EntryDescriptionTextBox.Text
		entry.Icon = EntryIconTextBox.Text
		entry.Target = EntryTargetTextBox.Text
	End Sub

	''' <summary>
	''' Like ResetAllTabs, but only for the selected rows of the current tab.
	''' </summary>
	Private Sub ResetSelectedItems(ByVal sender As Object, ByVal e As EventArgs)

		Dim index = EntryTabs.SelectedIndex
		For Each item As ListViewItem In TabLists(index).SelectedItems
			Dim entry As RegistryClassEntry = CType(item.Tag, ItemTag).Item2
			entry.ClearChanges()
			entry.Reload()
		Next
	End Sub

	''' <summary>
	''' Checks the input in this order: name, then command, then at least one group. It stops at the
	''' first failure, so only one error shows at a time.
	''' </summary>
	Private Sub AddNewEntry(ByVal sender As Object, ByVal e As EventArgs)

		Dim entryName = NewEntryEditor.EntryName, description = NewEntryEditor.DescriptionText, command = NewEntryEditor.CommandText, icon = NewEntryEditor.IconText

		If entryName.Length = 0 Then
			AppSettings.ErrorMarker.ShowError(NewEntryEditor.NameInput, 0)
			Return
		End If
		If command.Length = 0 Then
			AppSettings.ErrorMarker.ShowError(NewEntryEditor.CommandInput, 0)
			Return
		End If

		If Not GroupBCheckBox.Checked And Not GroupCCheckBox.Checked And Not GroupACheckBox.Checked And Not GroupDCheckBox.Checked Then
			MessageBox.Show(Messages(2))
			Return
		End If

		' Builds a CLSID from a random number from 0 to 999998, padded to six digits. For example,
		' 42 gives "{00000000-0000-0000-0000-000000000042}", which is 38 characters like any
		' braced GUID.
		Dim clsid = "{00000000-0000-0000-0000-000000" & New Random().Next(0, 999999).ToString.PadLeft(6, "0"c) & "}"

		Dim entry As RegistryClassEntry = RegistryClassEntry.Create(clsid, NewEntryFlagCheckBox.Checked, command)
		entry.Name = entryName
		entry.Description = description
		' With no icon given, a default is chosen and written back into the editor, so the user
		' sees which icon was used. Any error while reading the command's file name falls back to
		' the Explorer icon.
		If icon.Length = 0 Then
			Try
				' The extension test ignores case, so ".EXE" also gets the program's icon; ",0"
				' selects the first icon in the file.
				If String.Equals(IO.Path.GetExtension(BinaryFlagReader.ExtractFileName(command)), ".exe", StringComparison.OrdinalIgnoreCase) Then
					NewEntryEditor.IconText = BinaryFlagReader.ExtractFileName(command) & ",0"
				Else
					NewEntryEditor.IconText = RegistryHelper2.WindowsDirectory & "\Explorer.exe,0"
				End If

				icon = NewEntryEditor.IconText
			Catch
				icon = RegistryHelper2.WindowsDirectory & "\Explorer.exe,0"
			End Try
		End If
		entry.Icon = icon

		' One state applies to every checked group: Enabled, or Disabled if the "add disabled" box
		' is ticked.
		Dim state As RegistryClassEntry.EntryState = RegistryClassEntry.EntryState.Enabled
		If AddDisabledCheckBox.Checked Then state = RegistryClassEntry.EntryState.Disabled
		If GroupACheckBox.Checked Then entry.SetState(RegistryClassEntry.EntryCategory.Group_A, state)
		If GroupBCheckBox.Checked Then entry.SetState(RegistryClassEntry.EntryCategory.Group_B, state)
		If GroupCCheckBox.Checked Then entry.SetState(RegistryClassEntry.EntryCategory.Group_C, state)
		If GroupDCheckBox.Checked Then entry.SetState(RegistryClassEntry.EntryCategory.Group_D, state)

		LoadSpecialFolders()
	End Sub

	''' <summary>
	''' Empties the saved search text and the new-entry name, and syncs the editor's create flag
	''' with the checkbox.
	''' </summary>
	Private Sub ClearSearchFilter(ByVal sender As Object, ByVal e As EventArgs)

		SettingsStore.Current.SearchText = ""
		NewEntryEditor.EntryName = ""

		NewEntryEditor.CreateFlag = NewEntryFlagCheckBox.Checked

	End Sub

	''' <summary>
	''' Rebuilds the file-type list: six fixed shell keys first, then extension keys. Favourites are
	''' then refilled from the registry. BeginUpdate and EndUpdate wrap the filling so the list
	''' redraws once.
	''' </summary>
	Private Sub RefreshEntryList()

		FileTypeList.BeginUpdate()
		FileTypeList.Items.Clear()
		FavoriteList.Items.Clear()
		FileTypeImages.Images.Clear()
		Dim classesKey As RegistryKey = RegistryHelper.OpenKey(RegistryHelper2.SoftwareRoot & "Classes", False)
		If classesKey Is Nothing Then

		Else

			For Each keyName As String In {"AllFilesystemObjects", "*", "Drive", "Directory", "Folder", "Directory\Background"}

				Dim folderEntry As RegistryClassEntry = Nothing

				' A key the user may not read throws SecurityException. It is skipped, so one
				' locked key does not stop the listing.
				Try
					folderEntry = New RegistryClassEntry(keyName, True, False)
				Catch ex As Security.SecurityException
					Continue For
				End Try
				Dim folderItem = FileTypeList.Items.Add(keyName)
				folderItem.SubItems.Add(folderEntry.Name)

				Dim folderIcon As Icon = IconProvider.ExtractIcon(folderEntry.Icon, True)
				' The icon is disposed once added to the image list. Using accepts Nothing, and
				' the check inside skips the add when no icon was found.
				Using folderIcon
					If folderIcon IsNot Nothing Then
						Try
							FileTypeImages.Images.Add(keyName, folderIcon)
							folderItem.ImageKey = keyName
						Catch


						End Try
					End If
				End Using

			Next
			' Names starting below '.' are skipped, and the first name starting above '.' ends the
			' loop. Only the run of dot-prefixed extension names met in enumeration order is
			' listed.
			For Each keyName As String In classesKey.GetSubKeyNames

				If keyName.Length = 0 Then Continue For

				If keyName(0) < "."c Then Continue For
				If keyName(0) > "."c Then Exit For

				Dim classEntry As RegistryClassEntry = Nothing

				Try
					classEntry = New RegistryClassEntry(keyName, True, True)
				Catch ex As Security.SecurityException
					Continue For
				End Try
				Dim classItem = FileTypeList.Items.Add(keyName)
				classItem.SubItems.Add(classEntry.Name)

				Dim classIcon As Icon = IconProvider.ExtractIcon(classEntry.Icon, True)
				Using classIcon
					If classIcon IsNot Nothing Then
						Try
							FileTypeImages.Images.Add(keyName, classIcon)
							classItem.ImageKey = keyName
						Catch


						End Try
					End If
				End Using

			Next
			classesKey.Close()
		End If
		FileTypeList.EndUpdate()

		Try

			' Favourites are stored as a string array under the user's key. Rows are matched to
			' them by text, ignoring case, and cloned into the favourites list. Any error leaves
			' the favourites list empty.
			Dim favorites = RegistryHelper.GetValue(Of String())("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\FileType", "Favorites", Nothing)
			If favorites Is Nothing OrElse favorites.Length = 0 Then Return
			For Each item As ListViewItem In FileTypeList.Items
				If BinaryFlagReader.ContainsText(favorites, item.Text, StringComparison.CurrentCultureIgnoreCase) Then

					FavoriteList.Items.Add(item.Clone)
				End If
			Next
		Catch

		End Try
	End Sub

	''' <summary>
	''' Clones the selected file-type rows into favourites. Duplicates are not checked.
	''' </summary>
	Private Sub AddAllFavorites(ByVal sender As Object, ByVal e As EventArgs)

		For Each item As ListViewItem In FileTypeList.SelectedItems

			FavoriteList.Items.Add(item.Clone)
		Next
	End Sub

	Private Sub RemoveAllFavorites(ByVal sender As Object, ByVal e As EventArgs)

		For Each item As ListViewItem In FavoriteList.SelectedItems
			item.Remove()
		Next
	End Sub

	''' <summary>
	''' Records which list was last selected, so SaveChangesToSelected writes to that list's
	''' selection. One selection reads the key fresh from the registry. Several selections show
	''' merged values and no preview.
	''' </summary>
	Private Sub OnFavoriteSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)

		Dim list = CType(sender, ListView)
		ActiveListView = list
		Dim count As Integer = list.SelectedItems.Count

		Select Case count

			Case 0

				FileTypeNameTextBox.Clear()
				FileTypeIconTextBox.Clear()
				FileTypeValueTextBox.Clear()
				FileTypeDescriptionTextBox.Clear()
				FileTypeTargetTextBox.Clear()
				OptionACheckBox.Checked = False
				OptionBCheckBox.Checked = False
				OptionCCheckBox.Checked = False
				FileTypePreview.ClearEntry()

			Case 1

				Dim keyName As String = list.SelectedItems(0).Text
				Dim entry As New RegistryClassEntry(keyName, True, True)
				FileTypeNameTextBox.Text = entry.Name
				FileTypeIconTextBox.Text = entry.Icon
				FileTypeValueTextBox.Text = entry.Description
				FileTypeDescriptionTextBox.Text = entry.TypeDescription
				FileTypeTargetTextBox.Text = entry.OpenCommand
				OptionACheckBox.Checked = entry.OptionA
				OptionBCheckBox.Checked = entry.OptionB
				OptionCCheckBox.Checked = entry.OptionC
				FileTypePreview.ShowEntry(entry, False)

			Case Is > 1

				Dim merged = BuildMergedState(list.SelectedItems)
				FileTypeNameTextBox.Text = merged.Name
				FileTypeIconTextBox.Text = merged.Icon
				FileTypeValueTextBox.Text = merged.Description
				FileTypeDescriptionTextBox.Text = merged.TypeDescription
				FileTypeTargetTextBox.Text = merged.OpenCommand
				OptionACheckBox.CheckState = merged.OptionAState
				OptionBCheckBox.CheckState = merged.OptionBState
				OptionCCheckBox.CheckState = merged.OptionCState
				FileTypePreview.ClearEntry()
		End Select
	End Sub

	''' <summary>
	''' Only names starting with "." are deleted. The fixed keys such as "*", "Folder" or
	''' "Directory\Background" are skipped even when selected.
	''' </summary>
	Private Sub DeleteSelectedKeys(ByVal sender As Object, ByVal e As EventArgs)

		If MessageBox.Show("!!!", "!!!", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Return

		For Each item As ListViewItem In FileTypeList.SelectedItems
			If Not item.Text.StartsWith(".") Then Continue For

			Dim entry As New RegistryClassEntry(item.Text, True, True)
			entry.Delete()
			item.Remove()
		Next
	End Sub

	''' <summary>
	''' Creates the key under Classes and adds a row only if the key does not exist yet, so
	''' repeating a name adds no duplicate row.
	''' </summary>
	Private Sub AddKeyFromText(ByVal sender As Object, ByVal e As EventArgs)
		Dim keyName As String

		keyName = NewKeyTextBox.Text
		If keyName.Length = 0 Then
			AppSettings.ErrorMarker.ShowError(NewKeyTextBox, 0)
		Else

			If RegistryHelper.KeyExists(RegistryHelper2.SoftwareRoot & "Classes\" & keyName) = False Then
				RegistryHelper2.CreateKey(RegistryHelper2.SoftwareRoot & "Classes\" & keyName, True)

				FileTypeList.Items.Add(keyName)
			End If
		End If
	End Sub

	''' <summary>
	''' Merges the selected entries into one view. The check states start at -1, meaning "nothing
	''' seen yet". For example, names "A" and "A" stay "A", but "A" and "B" become the marker text.
	''' OptionA True then False becomes Indeterminate.
	''' </summary>
	Private Function BuildMergedState(ByVal items As ListView.SelectedListViewItemCollection) As MultiSelectState

		Dim state As New MultiSelectState
		state.OptionAState = CType(-1, CheckState)
		state.OptionBState = CType(-1, CheckState)
		state.OptionCState = CType(-1, CheckState)
		For Each item As ListViewItem In items
			Dim entry As New RegistryClassEntry(item.Text, True, True)
			MergeTextValue(state.Name, entry.Name)
			MergeTextValue(state.Icon, entry.Icon)
			MergeTextValue(state.Description, entry.Description)
			MergeTextValue(state.TypeDescription, entry.TypeDescription)
			MergeTextValue(state.OpenCommand, entry.OpenCommand)
			MergeCheckState(state.OptionAState, entry.OptionA)
			MergeCheckState(state.OptionBState, entry.OptionB)
			MergeCheckState(state.OptionCState, entry.OptionC)
		Next
		Return state
	End Function
	''' <summary>
	''' While current is Nothing it takes the first value. Once the values differ it holds the
	''' marker and stays there, because later values are ignored.
	''' </summary>
	Private Sub MergeTextValue(ByRef current As String, ByVal value As String)
		If current = Messages(7) Then Return
		If current Is Nothing Then
			current = value
		Else
			If current <> value Then current = Messages(7)
		End If
	End Sub
	''' <summary>
	''' Uses -1 as the "unset" state and Indeterminate as "values differ". Booleans are compared
	''' after conversion through AppSettings.BoolToCheckValue.
	''' </summary>
	Private Sub MergeCheckState(ByRef current As CheckState, ByVal value As Boolean)
		If current = CheckState.Indeterminate Then Return
		If current = -1 Then
			current = CType(AppSettings.BoolToCheckValue(value), CheckState)
		Else
			If current <> AppSettings.BoolToCheckValue(value) Then
				current = CheckState.Indeterminate
			End If
		End If
	End Sub

	''' <summary>
	''' Fills the file-type icon box from the folder dialog.
	''' </summary>
	Private Sub PickFolderForField(ByVal sender As Object, ByVal e As EventArgs)

		If AppSettings.PathDialog.ShowDialog() = DialogResult.OK Then
			FileTypeIconTextBox.Text = AppSettings.PathDialog.SelectedPath
		End If
	End Sub

	Private Sub EditValueField(ByVal sender As Object, ByVal e As EventArgs)

		EditTextWithDialog(FileTypeValueTextBox)
	End Sub

	Private Sub EditDescriptionField(ByVal sender As Object, ByVal e As EventArgs)

		EditTextWithDialog(FileTypeDescriptionTextBox)
	End Sub

	Private Sub EditTargetField(ByVal sender As Object, ByVal e As EventArgs)

		EditTextWithDialog(FileTypeTargetTextBox)
	End Sub

	''' <summary>
	''' Opens the shared text dialog on the box's current text. The box is replaced only when the
	''' dialog returns OK.
	''' </summary>
	Private Sub EditTextWithDialog(ByVal box As KryptonTextBox)
		If TextInputDialog.Current.Prompt(box.Text) = DialogResult.OK Then box.Text = TextInputDialog.Current.ResultText
	End Sub

	''' <summary>
	''' Writes the edit boxes to every selected key in ActiveListView. A box still holding the
	''' marker, or an Indeterminate checkbox, is skipped, so values that differ between keys are
	''' kept per key.
	''' </summary>
	Private Sub SaveChangesToSelected(ByVal sender As Object, ByVal e As EventArgs)

		Dim multiple As String = Messages(7)
		For Each item As ListViewItem In ActiveListView.SelectedItems
			Dim entry As New RegistryClassEntry(item.Text, True, True)
			If Not FileTypeNameTextBox.Text = multiple Then entry.Name = FileTypeNameTextBox.Text
			If Not FileTypeIconTextBox.Text = multiple Then entry.Icon = FileTypeIconTextBox.Text
			If Not FileTypeValueTextBox.Text = multiple Then entry.Description = FileTypeValueTextBox.Text
			If Not FileTypeDescriptionTextBox.Text = multiple Then entry.TypeDescription = FileTypeDescriptionTextBox.Text
			If Not FileTypeTargetTextBox.Text = multiple Then entry.OpenCommand = FileTypeTargetTextBox.Text
			If Not OptionACheckBox.CheckState = CheckState.Indeterminate Then entry.OptionA = OptionACheckBox.Checked
			If Not OptionBCheckBox.CheckState = CheckState.Indeterminate Then entry.OptionB = OptionBCheckBox.Checked
			If Not OptionCCheckBox.CheckState = CheckState.Indeterminate Then entry.OptionC = OptionCCheckBox.Checked
		Next
	End Sub

	''' <summary>
	''' Does nothing until favourites have been loaded. Otherwise an empty list could overwrite the
	''' stored favourites.
	''' </summary>
	Public Sub SaveFavorites()

		If Not FavoritesLoaded Then Return

		With New List(Of String)
			For Each item As ListViewItem In FavoriteList.Items

				.Add(item.Text)
			Next

			' Passing a String array makes Registry.SetValue store a multi-string value, the form
			' that RefreshEntryList reads back.
			Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\FileType", "Favorites", .ToArray)

		End With
	End Sub

	''' <summary>
	''' Clears the marker text from a box, so typing replaces it instead of adding to it.
	''' </summary>
	Private Sub ClearPlaceholderText(ByVal sender As Object, ByVal e As EventArgs)

		With CType(sender, KryptonTextBox)
			If .Text = Messages(7) Then .Clear()
		End With
	End Sub

	Private Sub SetActive(ByVal active As Boolean) Implements IActivatable.SetActive

	End Sub

	''' <summary>
	''' Puts all four hardware tweaks to their disabled values. EnableTweaks applies their enabled
	''' values with True.
	''' </summary>
	Private Sub DisableTweaks(ByVal sender As Object, ByVal e As EventArgs)

		AppSettings.HardwareTweaks.FirstTweak.ApplyDisabledValue()
		AppSettings.HardwareTweaks.SecondTweak.ApplyDisabledValue()
		AppSettings.HardwareTweaks.ThirdTweak.ApplyDisabledValue()
		AppSettings.HardwareTweaks.FourthTweak.ApplyDisabledValue()
	End Sub

	Private Sub EnableTweaks(ByVal sender As Object, ByVal e As EventArgs)

		AppSettings.HardwareTweaks.FirstTweak.ApplyEnabledValue(True)
		AppSettings.HardwareTweaks.SecondTweak.ApplyEnabledValue(True)
		AppSettings.HardwareTweaks.ThirdTweak.ApplyEnabledValue(True)
		AppSettings.HardwareTweaks.FourthTweak.ApplyEnabledValue(True)
	End Sub

	''' <summary>
	''' Copies the file-type list's column headings to the favourites list so both show the same
	''' titles.
	''' </summary>
	Private Sub LoadState(ByVal state As PanelState) Implements IOptionsPage.LoadState
		FavoriteList.Columns(0).Text = FileTypeList.Columns(0).Text
		FavoriteList.Columns(1).Text = FileTypeList.Columns(1).Text
	End Sub

	Private Sub SaveState(ByVal state As PanelState) Implements IOptionsPage.SaveState

	End Sub
	''' <summary>
	''' Returns the fixed key that names this page to the options host.
	''' </summary>
	Private Function GetPageKey() As String Implements IOptionsPage.GetPageKey
		Return "WellaLor.PanelDesktop"
	End Function

End Class
