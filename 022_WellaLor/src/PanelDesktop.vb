' Drives a desktop settings panel with two areas. One is a set of tabbed lists whose items carry a
' TabEntry in Tag; those lists are read and edited through the active tab's index. The other is a
' file-type list built from the registry Classes key, with favorites kept as a string array under
' the current user hive. Selection handlers fill text boxes from RegistryEntry objects and save
' handlers write them back. With several items selected, the Messages(7) text and
' CheckState.Indeterminate mark values that differ, and SaveSelectedChanges skips them.
' DeskFilesPtr carries the last-selected list from OnListSelectionChanged to SaveSelectedChanges.
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

Partial Friend NotInheritable Class PanelDesktop
    Implements IActivatable, IContainerEvents

#Region "Decl"
    ''' <summary>
    ''' Stored in the Tag of every item in the tabbed lists; handlers cast Tag back to this
    ''' structure to reach the RegistryEntry, while in this code only Entry is ever read, not Kind.
    ''' </summary>
    Private Structure TabEntry

        Public Sub New(ByVal targetKind As RegistryEntry.TargetKind, ByVal registryEntry As RegistryEntry)
            Me.Kind = targetKind
            Me.Entry = registryEntry
        End Sub

        Public Kind As RegistryEntry.TargetKind
        Public Entry As RegistryEntry
    End Structure
#End Region


    ''' <summary>
    ''' Creates one desktop folder per selected item, named "Text.ClassId". Explorer treats a folder
    ''' whose name ends in ".{CLSID}" as that shell object. Directory.CreateDirectory does nothing
    ''' for a folder that already exists, and Messages(3) is shown once after the whole loop.
    ''' </summary>
    Private Sub ExportSelectedToDesktop(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ActiveTabIndex As Integer = TabMain.SelectedIndex

        For Each k As ListViewItem In TabLists(ActiveTabIndex).SelectedItems
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & k.Text & "." & CType(k.Tag, TabEntry).Entry.ClassId)
        Next

        MessageBox.Show(Messages(3))
    End Sub

    ''' <summary>
    ''' Activates every selected entry of the current tab; the tab index picks the matching list in
    ''' TabLists.
    ''' </summary>
    Private Sub EnableSelectedTweaks(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ActiveTabIndex As Integer = TabMain.SelectedIndex

        For Each k As ListViewItem In TabLists(ActiveTabIndex).SelectedItems
            Dim item As TabEntry = CType(k.Tag, TabEntry)
            item.Entry.SetActive(True)
        Next
    End Sub

    ''' <summary>
    ''' Reloads every item of tab lists 0 through 5; Unload runs before ReloadAnything for each
    ''' entry, the same order ApplySelectedItems uses.
    ''' </summary>
    Private Sub ApplyAllTabs(ByVal sender As Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To 5
            For Each k As ListViewItem In TabLists(i).Items
                Dim entry As RegistryEntry = CType(k.Tag, TabEntry).Entry
                entry.Unload()
                entry.ReloadAnything()
            Next
        Next
    End Sub

    ''' <summary>
    ''' With several items selected, only the first one is passed to DetailsViewer; with none,
    ''' nothing happens.
    ''' </summary>
    Private Sub ShowSelectedDetails(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ActiveTabIndex As Integer = TabMain.SelectedIndex

        If TabLists(ActiveTabIndex).SelectedItems.Count > 0 Then
            Dim item As TabEntry = CType(TabLists(ActiveTabIndex).SelectedItems(0).Tag, TabEntry)
            DetailsViewer.ShowKey(item.Entry.KeyPath)
        End If
    End Sub


    'Listview selection change
    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender is whichever tab list raised the event. Exactly one selected item loads its
        ' entry; zero or several items clear all six boxes and unbind the button, so nothing stale
        ' can be saved.
        Dim l As ListView = sender
        If l.SelectedItems.Count = 1 Then
            Me.LoadEntry(CType(l.SelectedItems(0).Tag, TabEntry).Entry)
        Else

            For Each k As KryptonTextBox In New KryptonTextBox() {TxtName, TxtInfoTip, TxtLocalizedName, TxtDescription, TxtIcon, TxtCommand}
                k.Clear()
            Next

            'Выключить кнопку
            ItemRegButton.ClearEntry()

        End If
    End Sub

    ''' <summary>
    ''' Mirrors SaveEntryFields field for field, so a load followed by a save writes back the same
    ''' six values.
    ''' </summary>
    Private Sub LoadEntry(ByVal entry As RegistryEntry)
        TxtName.Text = entry.Name
        TxtInfoTip.Text = entry.InfoTip
        TxtLocalizedName.Text = entry.LocalizedName
        TxtDescription.Text = entry.Description
        TxtIcon.Text = entry.Icon
        TxtCommand.Text = entry.Command
        ItemRegButton.SetEntry(entry, False)
    End Sub

    ''' <summary>
    ''' A braced GUID is exactly 38 characters (32 hex digits, 4 hyphens, 2 braces), e.g.
    ''' "{12345678-1234-1234-1234-123456789abc}". On a match a new entry for that id is created and
    ''' activated and earlier errors are cleared; otherwise error 1 is shown on TxtGuid.
    ''' </summary>
    Private Sub ValidateGuidText(ByVal sender As Object, ByVal e As System.EventArgs)
        If TxtGuid.Text.Length = 38 AndAlso Regex.IsMatch(TxtGuid.Text, "{[0-9a-fA-F]{8}-([0-9a-fA-F]{4}-){3}[0-9a-fA-F]{12}}") Then
            Dim entry As New RegistryEntry(TxtGuid.Text, False, True)
            entry.SetActive(True)
            AppState.Errors.Clear()
        Else
            AppState.Errors.ShowError(TxtGuid, 1)
        End If
    End Sub


    ''' <summary>
    ''' Works on LstEntries rather than the active tab list. Each entry is deactivated before its
    ''' item is removed, and RefreshTabs runs once after the loop.
    ''' </summary>
    Private Sub RemoveSelectedItems(ByVal sender As Object, ByVal e As System.EventArgs)

        If LstEntries.SelectedItems.Count = 0 Then
            Return
        End If

        'delete
        For Each lvi As ListViewItem In LstEntries.SelectedItems
            DirectCast(lvi.Tag, TabEntry).Entry.SetActive(False)
            lvi.Remove()
        Next
        RefreshTabs()
    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves TxtIcon unchanged.
    ''' </summary>
    Private Sub BrowseIconPath(ByVal sender As Object, ByVal e As System.EventArgs)
        If AppState.FileBrowser.ShowDialog = DialogResult.OK Then
            TxtIcon.Text = AppState.FileBrowser.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as BrowseIconPath, writing into TxtCommand instead.
    ''' </summary>
    Private Sub BrowseTargetPath(ByVal sender As Object, ByVal e As System.EventArgs)
        If AppState.FileBrowser.ShowDialog = DialogResult.OK Then
            TxtCommand.Text = AppState.FileBrowser.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Needs exactly one selected item in the active tab, the same condition under which
    ''' OnSelectionChanged filled the boxes.
    ''' </summary>
    Private Sub SaveEntryFields(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim ActiveTabIndex As Integer = TabMain.SelectedIndex

        If TabLists(ActiveTabIndex).SelectedItems.Count <> 1 Then
            Return
        End If

        Dim entry As RegistryEntry = CType(TabLists(ActiveTabIndex).SelectedItems(0).Tag, TabEntry).Entry

        entry.Name = TxtName.Text
        entry.InfoTip = TxtInfoTip.Text
        entry.LocalizedName = TxtLocalizedName.Text
        entry.Description = TxtDescription.Text
        entry.Icon = TxtIcon.Text
        entry.Command = TxtCommand.Text
    End Sub

    ''' <summary>
    ''' Same Unload-then-ReloadAnything sequence as ApplyAllTabs, limited to the selected items of
    ''' the active tab.
    ''' </summary>
    Private Sub ApplySelectedItems(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ActiveTabIndex As Integer = TabMain.SelectedIndex

        For Each lvi As ListViewItem In TabLists(ActiveTabIndex).SelectedItems
            Dim entry As RegistryEntry = CType(lvi.Tag, TabEntry).Entry
            entry.Unload()
            entry.ReloadAnything()
        Next
    End Sub

    ''' <summary>
    ''' Validation stops at the first failure: an empty name, then an empty command (both error 0),
    ''' then no target box checked (Messages(2)).
    ''' </summary>
    Private Sub CreateEntry(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Name As String = CommandEditor.NameText
        Dim Description As String = CommandEditor.DescriptionText
        Dim TypeName As String = CommandEditor.CommandText
        Dim Icon As String = CommandEditor.IconText


        If Name.Length = 0 Then
            AppState.Errors.ShowError(CommandEditor.NameBox, 0)
            Return
        End If

        If TypeName.Length = 0 Then
            AppState.Errors.ShowError(CommandEditor.CommandBox, 0)
            Return
        End If


        If Not ChkBackground.Checked And Not ChkDrive.Checked And Not ChkDirectory.Checked And Not ChkFolder.Checked Then
            MessageBox.Show(Messages(2))
            Return
        End If



        ' Builds a braced id from a fixed zero prefix and six padded digits; for example, Random
        ' returning 4217 gives "004217" and the id "{00000000-0000-0000-0000-000000004217}".
        ' Next's upper bound is exclusive, so the suffix never exceeds 999998.
        Dim id As String = "{00000000-0000-0000-0000-000000" & New Random().Next(0, 999999).ToString.PadLeft(6, "0"c) & "}"

        ' ChkUseAll and the command text are passed to Create; name and description are set on the
        ' result afterwards.
        Dim k As RegistryEntry = RegistryEntry.Create(id, ChkUseAll.Checked, TypeName)

        k.Name = Name
        k.Description = Description

        'если файловый - можно попробовать взять из него
        If Icon.Length = 0 Then

            ' If the resolved executable ends in ".exe" (any case), its first icon resource ",0"
            ' is used; otherwise Explorer.exe in the Windows directory. The choice is also written
            ' back into the editor. If the path lookup throws, the same Explorer icon is used but
            ' the editor is left unchanged.
            Try
                If String.Equals(Path.GetExtension(PathHelper.GetExecutable(TypeName)), ".exe", StringComparison.OrdinalIgnoreCase) Then
                    CommandEditor.IconText = PathHelper.GetExecutable(TypeName) & ",0"
                Else
                    CommandEditor.IconText = RegistryPaths.WindowsDirectory & "\Explorer.exe,0"
                End If

                Icon = CommandEditor.IconText
            Catch
                Icon = RegistryPaths.WindowsDirectory & "\Explorer.exe,0"
            End Try

        End If

        k.Icon = Icon

        ' One mode is shared by every target attached below.
        Dim mode As RegistryEntry.ApplyMode = RegistryEntry.ApplyMode.Normal
        If ChkExtended.Checked Then
            mode = RegistryEntry.ApplyMode.Extended
        End If

        ' Each checked box adds one attachment, so up to four targets share one entry; RefreshTabs
        ' then shows the result.
        If ChkDirectory.Checked Then
            k.Attach(RegistryEntry.TargetKind.Directory, mode)
        End If

        If ChkBackground.Checked Then
            k.Attach(RegistryEntry.TargetKind.Background, mode)
        End If

        If ChkDrive.Checked Then
            k.Attach(RegistryEntry.TargetKind.Drive, mode)
        End If


        If ChkFolder.Checked Then
            k.Attach(RegistryEntry.TargetKind.Folder, mode)
        End If

        RefreshTabs()

    End Sub

    ''' <summary>
    ''' Clears the stored startup command and the editor's command, and copies the current ChkUseAll
    ''' state into the editor.
    ''' </summary>
    Private Sub ResetForm(ByVal sender As Object, ByVal e As System.EventArgs)
        Preferences.Instance.StartupCommand = ""
        CommandEditor.CommandText = ""

        CommandEditor.UseAll = ChkUseAll.Checked
    End Sub

    ''' <summary>
    ''' Rebuilds the file-type list and the favorites list from scratch. Images are cleared with the
    ''' items, because each icon is keyed by the item's text.
    ''' </summary>
    Private Sub RefreshList()


        LstFileTypes.BeginUpdate()
        LstFileTypes.Items.Clear()
        LstFavorites.Items.Clear()

        ImgTypes.Images.Clear()


        ' If the Classes key cannot be opened, the method returns early and both lists stay empty.
        Dim kx As RegistryKey = RegistryAccess.OpenKey(RegistryPaths.BaseKey & "Classes", False)

        If kx Is Nothing Then
            Return
        End If


        'The base items
        'Add static items to the list + get them an icon
        For Each a As String In New String() {
        "AllFilesystemObjects", "*",
        "Drive",
        "Directory",
        "Folder",
        "Directory\Background"}

            ' Fixed shell classes come first; they are read with a third argument of False, while
            ' extensions below use True.
            Dim i As ListViewItem = LstFileTypes.Items.Add(a)
            Dim entry As RegistryEntry = New RegistryEntry(a, True, False)

            ' The second column shows the entry's name.
            i.SubItems.Add(entry.Name)

            Dim img As Icon = IconLoader.LoadIcon(entry.Icon, True)

            ' A missing or unloadable icon only leaves the item without an image; the empty Catch
            ' keeps one bad icon from stopping the whole list.
            If Not img Is Nothing Then
                Try
                    ImgTypes.Images.Add(a, img)
                    i.ImageKey = a
                Catch

                End Try

            End If


        Next


        'Run through files, looking for extensions
        For Each k As String In kx.GetSubKeyNames

            ' An empty subkey name has no first character to test, so it is skipped.
            If k.Length = 0 Then
                Continue For
            End If


            ' Names whose first character compares below "." (such as "*") are skipped. The scan
            ' assumes the names arrive sorted, so that all ".ext" keys form one run.
            If k(0) < "." Then
                Continue For
            End If


            'Мы дошли до конца расширений
            If k(0) > "." Then
                Exit For
            End If

            Dim i As ListViewItem = LstFileTypes.Items.Add(k)
            Dim entry As RegistryEntry = New RegistryEntry(k, True, True)

            i.SubItems.Add(entry.Name)

            Dim img As Icon = IconLoader.LoadIcon(entry.Icon, True)

            If Not img Is Nothing Then
                Try
                    ImgTypes.Images.Add(k, img)
                    i.ImageKey = k
                Catch

                End Try

            End If

        Next



        ' The key is closed before favorites are read; favorites use their own registry path.
        kx.Close()

        LstFileTypes.EndUpdate()


        'Fill favorites
        Dim favorites() As String


        ' If the value exists but is not a string array, DirectCast throws and the favorites list
        ' stays empty. Registry.GetValue returns Nothing when the key is missing, which is handled
        ' just below.
        Try
            favorites = DirectCast(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\FileType", "Favorites", Nothing), String())
        Catch
            Return
        End Try


        'If not any favorites
        If favorites Is Nothing Then
            Return
        End If


        If favorites.Length = 0 Then
            Return
        End If


        ' Matching is culture-aware and ignores case. Items are cloned because a ListViewItem can
        ' belong to only one ListView at a time.
        For Each k As ListViewItem In LstFileTypes.Items
            If PathHelper.ContainsText(favorites, k.Text, StringComparison.CurrentCultureIgnoreCase) Then
                LstFavorites.Items.Add(k.Clone)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clones for the same reason as in RefreshList; the copies are persisted only when
    ''' SaveFavorites runs.
    ''' </summary>
    Private Sub CopySelectedItems(ByVal sender As Object, ByVal e As System.EventArgs)


        For Each k As ListViewItem In LstFileTypes.SelectedItems
            LstFavorites.Items.Add(k.Clone)
        Next

    End Sub

    ''' <summary>
    ''' Changes only the on-screen list; the registry is updated by SaveFavorites.
    ''' </summary>
    Private Sub RemoveFromFavorites(ByVal sender As Object, ByVal e As System.EventArgs)

        For Each k As ListViewItem In LstFavorites.SelectedItems
            k.Remove()
        Next
    End Sub

    Private Sub OnListSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)


        ' This handler serves whichever file-type list raised it, so the sender decides which
        ' selection is shown.
        Dim ListViewControl As ListView = sender


        ' Remembered so that SaveSelectedChanges later writes to the selection of this same list.
        DeskFilesPtr = ListViewControl


        Dim SelItemsCount As Integer =
            ListViewControl.SelectedItems.Count


        ' No selection clears every field. One selection reads a fresh entry and binds
        ' TypeRegButton. Several selections show merged values, and the button is unbound because
        ' there is no single entry for it.
        Select Case SelItemsCount
            Case 0
                TxtTypeName.Clear()
                TxtTypeIcon.Clear()
                TxtTypeDescription.Clear()
                TxtContentType.Clear()
                TxtPerceivedType.Clear()

                'Выключить галочки
                ChkAlwaysShowExt.Checked = False
                ChkNeverShowExt.Checked = False
                ChkNoOpen.Checked = False


                'Выключить кнопку
                TypeRegButton.ClearEntry()

            Case 1

                Dim FileTypeKey As String =
                    ListViewControl.SelectedItems(0).Text


                Dim entry As New RegistryEntry(FileTypeKey, True, True)


                TxtTypeName.Text = entry.Name
                TxtTypeIcon.Text = entry.Icon
                TxtTypeDescription.Text = entry.Description
                TxtContentType.Text = entry.ContentType
                TxtPerceivedType.Text = entry.PerceivedType

                ChkAlwaysShowExt.Checked = entry.AlwaysShowExt
                ChkNeverShowExt.Checked = entry.NeverShowExt
                ChkNoOpen.Checked = entry.NoOpen

                TypeRegButton.SetEntry(entry, False)


            Case Is > 1
                Dim AllInfo As AggregateState =
                    ComputeAggregateState(ListViewControl.SelectedItems)


                TxtTypeName.Text = AllInfo.Name
                TxtTypeIcon.Text = AllInfo.Icon
                TxtTypeDescription.Text = AllInfo.Description
                TxtContentType.Text = AllInfo.ContentType
                TxtPerceivedType.Text = AllInfo.PerceivedType

                ChkAlwaysShowExt.CheckState = AllInfo.AlwaysShowExt

                ChkNeverShowExt.CheckState = AllInfo.NeverShowExt

                ChkNoOpen.CheckState = AllInfo.NoOpen

                TypeRegButton.ClearEntry()
        End Select


    End Sub



    Private Sub DeleteSelectedKeys(ByVal sender As Object, ByVal e As System.EventArgs)
        ' After confirmation only names starting with "." are deleted, so fixed items such as
        ' "Drive" or "Folder" are never removed here.
        If MessageBox.Show("!!!", "!!!", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            For Each k As ListViewItem In LstFileTypes.SelectedItems
                If k.Text.StartsWith(".") Then
                    Dim entry As New RegistryEntry(k.Text, True, True)
                    entry.Delete()
                    k.Remove()
                End If
            Next
        End If
    End Sub

    Private Sub AddNewKey(ByVal sender As Object, ByVal e As System.EventArgs)


        ' The text is used as typed; no leading dot is added.
        Dim ExtentionName As String = TxtNewExtension.Text

        If ExtentionName.Length = 0 Then
            AppState.Errors.ShowError(TxtNewExtension, 0)
            Return
        End If

        ' An existing key is left alone without any message.
        If RegistryAccess.KeyExists(RegistryPaths.BaseKey & "Classes\" & ExtentionName) Then
            Return
        End If

        RegistryPaths.CreateKey(RegistryPaths.BaseKey & "Classes\" & ExtentionName, True)
        ' The new item gets no name or icon column until the list is rebuilt.
        LstFileTypes.Items.Add(ExtentionName)
    End Sub

    ''' <summary>
    ''' Check states start at -1, which is none of Unchecked (0), Checked (1) or Indeterminate (2),
    ''' meaning "no item seen yet"; text fields start as Nothing for the same purpose.
    ''' </summary>
    Private Function ComputeAggregateState(ByVal items As ListView.SelectedListViewItemCollection) As AggregateState

        Dim AllInfo As New AggregateState
        AllInfo.AlwaysShowExt = CType(-1, CheckState)
        AllInfo.NeverShowExt = CType(-1, CheckState)
        AllInfo.NoOpen = CType(-1, CheckState)

        For Each k As ListViewItem In items

            Dim entry As New RegistryEntry(k.Text, True, True)

            'Set name
            MergeText(AllInfo.Name, entry.Name)

            'Set Icon
            MergeText(AllInfo.Icon, entry.Icon)

            'Set Desc
            MergeText(AllInfo.Description, entry.Description)

            MergeText(AllInfo.ContentType, entry.ContentType)

            MergeText(AllInfo.PerceivedType, entry.PerceivedType)

            MergeCheckState(AllInfo.AlwaysShowExt, entry.AlwaysShowExt)

            MergeCheckState(AllInfo.NeverShowExt, entry.NeverShowExt)

            MergeCheckState(AllInfo.NoOpen, entry.NoOpen)

        Next

        Return AllInfo

    End Function

    ''' <summary>
    ''' The first value is taken as is; any later different value turns the field into the
    ''' Messages(7) marker, which then stays. For example, "A", "A", "B" ends as the marker. VB's
    ''' string "=" treats Nothing and "" as equal, so a missing and an empty value do not count as a
    ''' difference.
    ''' </summary>
    Private Sub MergeText(ByRef current As String, ByVal value As String)
        If current = Messages(7) Then
            Return
        End If

        If current Is Nothing Then
            current = value
        Else
            If current <> value Then
                current = Messages(7)
            End If
        End If


    End Sub
    ''' <summary>
    ''' The first value sets Checked or Unchecked; any later disagreement gives Indeterminate, which
    ''' then stays. For example, True, True, False yields Checked, Checked, then Indeterminate.
    ''' </summary>
    Private Sub MergeCheckState(ByRef current As CheckState, ByVal value As Boolean)

        If current = CheckState.Indeterminate Then
            Return
        End If

        If current = CType(-1, CheckState) Then
            current = AppState.ToCheckState(value)
            Return
        End If

        If current <> AppState.ToCheckState(value) Then
            current = CheckState.Indeterminate
        End If
    End Sub


    ''' <summary>
    ''' Same browse pattern as BrowseIconPath, writing into TxtTypeIcon.
    ''' </summary>
    Private Sub BrowseForPath(ByVal sender As Object, ByVal e As System.EventArgs)
        If AppState.FileBrowser.ShowDialog = DialogResult.OK Then
            TxtTypeIcon.Text = AppState.FileBrowser.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Opens the value editor on TxtTypeDescription.
    ''' </summary>
    Private Sub ValidateOwnerField(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ValidateTextBox(TxtTypeDescription)
    End Sub


    ''' <summary>
    ''' Opens the value editor on TxtContentType.
    ''' </summary>
    Private Sub ValidateTypeField(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ValidateTextBox(TxtContentType)
    End Sub

    ''' <summary>
    ''' Opens the value editor on TxtPerceivedType.
    ''' </summary>
    Private Sub ValidateNameField(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ValidateTextBox(TxtPerceivedType)
    End Sub

    ''' <summary>
    ''' Only OK replaces the box text with the editor's value; cancelling keeps the old text.
    ''' </summary>
    Private Sub ValidateTextBox(ByVal box As KryptonTextBox)
        If ValueEditor.Instance.Edit(box.Text) = DialogResult.OK Then
            box.Text = ValueEditor.Instance.Value
        End If
    End Sub

    ''' <summary>
    ''' Expects OnListSelectionChanged to have set DeskFilesPtr. A field still holding the
    ''' mixed-value marker, or a box still Indeterminate, is skipped, so values that differ among
    ''' the selected items stay untouched.
    ''' </summary>
    Private Sub SaveSelectedChanges(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim NoData As String = Messages(7)


        For Each k As ListViewItem In DeskFilesPtr.SelectedItems


            Dim entry As RegistryEntry = New RegistryEntry(k.Text, True, True)

            'Name
            If TxtTypeName.Text <> NoData Then
                entry.Name = TxtTypeName.Text
            End If

            'Icon
            If TxtTypeIcon.Text <> NoData Then
                entry.Icon = TxtTypeIcon.Text
            End If

            'Description
            If TxtTypeDescription.Text <> NoData Then
                entry.Description = TxtTypeDescription.Text
            End If

            If TxtContentType.Text <> NoData Then
                entry.ContentType = TxtContentType.Text
            End If

            If TxtPerceivedType.Text <> NoData Then
                entry.PerceivedType = TxtPerceivedType.Text
            End If

            If ChkAlwaysShowExt.CheckState <> CheckState.Indeterminate Then
                entry.AlwaysShowExt = ChkAlwaysShowExt.Checked
            End If

            If ChkNeverShowExt.CheckState <> CheckState.Indeterminate Then
                entry.NeverShowExt = ChkNeverShowExt.Checked
            End If

            If ChkNoOpen.CheckState <> CheckState.Indeterminate Then
                entry.NoOpen = ChkNoOpen.Checked
            End If
        Next
    End Sub

    ''' <summary>
    ''' The IsLoaded guard keeps an empty list from overwriting stored favorites before the panel is
    ''' filled. Passing a String array stores a multi-string value, which RefreshList reads back as
    ''' String().
    ''' </summary>
    Public Sub SaveFavorites()
        If Not IsLoaded Then
            Return
        End If

        Dim favorites As New List(Of String)

        For Each k As ListViewItem In LstFavorites.Items
            favorites.Add(k.Text)
        Next

        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\FileType", "Favorites", favorites.ToArray)
    End Sub

    ''' <summary>
    ''' Clears the mixed-value marker when the box is entered, so typed text does not append to it;
    ''' a box left holding the marker is skipped on save.
    ''' </summary>
    Private Sub ClearPlaceholder(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim box As KryptonTextBox = CType(sender, KryptonTextBox)
        If box.Text = Messages(7) Then
            box.Clear()
        End If
    End Sub

    ''' <summary>
    ''' The panel does no work on activation.
    ''' </summary>
    Private Sub Activate(ByVal value As Boolean) Implements IActivatable.Activate
    End Sub


    ''' <summary>
    ''' Reverts the four desktop icon tweaks in turn.
    ''' </summary>
    Private Sub DisableTweaks(ByVal sender As System.Object, ByVal e As System.EventArgs)

        AppState.Tweaks.DesktopComputer.Revert()
        AppState.Tweaks.DesktopUserFiles.Revert()
        AppState.Tweaks.DesktopNetwork.Revert()
        AppState.Tweaks.DesktopRecycleBin.Revert()
    End Sub

    ''' <summary>
    ''' Applies the same four tweaks, each with True.
    ''' </summary>
    Private Sub EnableTweaks(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AppState.Tweaks.DesktopComputer.Apply(True)
        AppState.Tweaks.DesktopUserFiles.Apply(True)
        AppState.Tweaks.DesktopNetwork.Apply(True)
        AppState.Tweaks.DesktopRecycleBin.Apply(True)
    End Sub


    ''' <summary>
    ''' Copies the first two column headers from LstFileTypes so the favorites list shows the same
    ''' captions.
    ''' </summary>
    Private Sub ApplyLanguage(ByVal args As ToyArgs) Implements IContainerEvents.ApplyLanguage
        LstFavorites.Columns(0).Text = LstFileTypes.Columns(0).Text
        LstFavorites.Columns(1).Text = LstFileTypes.Columns(1).Text
    End Sub

    ''' <summary>
    ''' Showing the panel needs no extra work.
    ''' </summary>
    Private Sub OnShow(ByVal args As ToyArgs) Implements IContainerEvents.OnShow
    End Sub

    ''' <summary>
    ''' A fixed identifier for this panel.
    ''' </summary>
    Private Function GetKey() As String Implements IContainerEvents.GetKey
        Return "WellaLor.PanelDesktop"
    End Function
End Class
