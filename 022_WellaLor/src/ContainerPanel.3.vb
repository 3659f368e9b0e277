''' <summary>
''' Shows and edits two lists of program names kept in the registry under the Explorer policies key:
''' LVChongThuc mirrors the DisallowRun subkey and LVBlacklists mirrors the RestrictRun subkey.
''' LoadRunLists empties both views and fills them with the data of every value under each subkey.
''' The add, browse, edit and remove handlers change only the views. SaveDisallowList and
''' SaveRestrictList run DeleteFolder on their subkey and then write one value per list item. Other
''' handlers bulk-check the items of LVAll and LVAppPaths, or put a chosen path into TBFileName.
''' </summary>
Friend Class ContainerPanel
    Implements IActivatable, IContainerEvents

#Region "Events"

    ''' <summary>
    ''' The Primary handlers act on every item of LVAll and the Secondary ones on every item of
    ''' LVAppPaths. Invert flips each item on its own, so a list checked, unchecked, checked becomes
    ''' unchecked, checked, unchecked.
    ''' </summary>
    Private Sub CheckAllPrimary(sender As System.Object, e As System.EventArgs)
        For Each Item As ListViewItem In LVAll.Items
            Item.Checked = True
        Next
    End Sub

    Private Sub UncheckAllPrimary(sender As System.Object, e As System.EventArgs)
        For Each Item As ListViewItem In LVAll.Items
            Item.Checked = False
        Next
    End Sub

    Private Sub InvertAllPrimary(sender As System.Object, e As System.EventArgs)
        For Each Item As ListViewItem In LVAll.Items
            Item.Checked = Not Item.Checked
        Next
    End Sub

    Private Sub CheckAllSecondary(sender As System.Object, e As System.EventArgs)
        For Each Item As ListViewItem In LVAppPaths.Items
            Item.Checked = True
        Next
    End Sub

    Private Sub UncheckAllSecondary(sender As System.Object, e As System.EventArgs)
        For Each Item As ListViewItem In LVAppPaths.Items
            Item.Checked = False
        Next
    End Sub

    Private Sub InvertAllSecondary(sender As System.Object, e As System.EventArgs)
        For Each Item As ListViewItem In LVAppPaths.Items
            Item.Checked = Not Item.Checked
        Next
    End Sub

    ''' <summary>
    ''' Both views are cleared before reading, so repeated calls replace their contents instead of
    ''' appending. Each value's data becomes one item and its value name is not shown.
    ''' </summary>
    Private Sub LoadRunLists()
        LVChongThuc.Items.Clear()
        LVBlacklists.Items.Clear()
        Dim AllowBlackList As Microsoft.Win32.RegistryKey = RegistryAccess.OpenRegistry(RegistryPaths.ExplorerPolicies & "\DisallowRun", False)
        ' If the subkey can't be opened, OpenRegistry gives Nothing here and the view stays empty
        ' after the clear above.
        If AllowBlackList IsNot Nothing Then
            For Each Item As String In AllowBlackList.GetValueNames
                LVChongThuc.Items.Add(AllowBlackList.GetValue(Item))
            Next
            ' The key is closed only after every value has been read, releasing its handle before
            ' the second subkey is opened.
            AllowBlackList.Close()
        End If
        Dim DeniedBlackList As Microsoft.Win32.RegistryKey = RegistryAccess.OpenRegistry(RegistryPaths.ExplorerPolicies & "\RestrictRun", False)
        If DeniedBlackList IsNot Nothing Then
            For Each Item As String In DeniedBlackList.GetValueNames
                LVBlacklists.Items.Add(DeniedBlackList.GetValue(Item))
            Next
            DeniedBlackList.Close()
        End If
    End Sub

    Private Sub AddDisallowEntry(sender As System.Object, e As System.EventArgs)
        ' The new item starts with empty text and goes straight into label edit. Whatever text it
        ' holds when SaveDisallowList runs is the text that gets written.
        LVChongThuc.Items.Add("").BeginEdit()
    End Sub

    Private Sub BrowseDisallowEntry(sender As System.Object, e As System.EventArgs)
        If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only the file name is kept, not its folder, so choosing C:\Tools\app.exe adds
            ' "app.exe".
            LVChongThuc.Items.Add(IO.Path.GetFileName(OpenFileDialog2.FileName))
        End If
    End Sub

    Private Sub EditSelectedDisallow(sender As System.Object, e As System.EventArgs)
        ' With several items selected only the first one is edited, and with none selected nothing
        ' happens.
        If LVChongThuc.SelectedItems.Count > 0 Then
            LVChongThuc.SelectedItems(0).BeginEdit()
        End If
    End Sub

    Private Sub RemoveSelectedDisallow(sender As System.Object, e As System.EventArgs)
        For Each item As ListViewItem In LVChongThuc.SelectedItems
            item.Remove()
        Next
    End Sub

    Private Sub BrowseRestrictEntry(sender As System.Object, e As System.EventArgs)
        If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            LVBlacklists.Items.Add(IO.Path.GetFileName(OpenFileDialog2.FileName))
        End If
    End Sub

    Private Sub SaveDisallowList()
        ' DeleteFolder runs on the subkey before any write, and every write that follows comes
        ' from the list's current items.
        RegistryPaths.DeleteFolder(RegistryPaths.ExplorerPolicies & "\DisallowRun")
        For Each Item As ListViewItem In LVChongThuc.Items
            ' The item text is passed as both the value name and the value data.
            RegistryPaths.WriteString(RegistryPaths.ExplorerPolicies & "\DisallowRun", Item.Text, Item.Text, False, Nothing)
        Next
    End Sub

    Private Sub AddRestrictEntry(sender As System.Object, e As System.EventArgs)
        LVBlacklists.Items.Add("").BeginEdit()
    End Sub

    Private Sub EditSelectedRestrict(sender As System.Object, e As System.EventArgs)
        If LVBlacklists.SelectedItems.Count > 0 Then
            LVBlacklists.SelectedItems(0).BeginEdit()
        End If
    End Sub

    Private Sub RemoveSelectedRestrict(sender As System.Object, e As System.EventArgs)
        For Each item As ListViewItem In LVBlacklists.SelectedItems
            item.Remove()
        Next
    End Sub

    Private Sub SaveRestrictList()
        ' Same order as SaveDisallowList: DeleteFolder on the RestrictRun subkey first, then one
        ' write per item of LVBlacklists, with the text used as both name and data.
        RegistryPaths.DeleteFolder(RegistryPaths.ExplorerPolicies & "\RestrictRun")
        For Each Item As ListViewItem In LVBlacklists.Items
            RegistryPaths.WriteString(RegistryPaths.ExplorerPolicies & "\RestrictRun", Item.Text, Item.Text, False, Nothing)
        Next
    End Sub

#End Region

#Region "Implement Interfaces"

    ''' <summary>
    ''' The body is empty, so activating or deactivating this panel changes nothing.
    ''' </summary>
    Private Sub IActivatable_SetActive(ByVal Value As Boolean) Implements IActivatable.SetActive

    End Sub

    Private Sub BrowseAndSetText(sender As System.Object, e As System.EventArgs)
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Unlike the two list browse handlers, this one keeps the full path that was chosen.
            TBFileName.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub IContainerEvents_ApplyText(ByVal Value As ToyArgs) Implements IContainerEvents.ApplyText

    End Sub

    Private Sub IContainerEvents_ApplyTitle(ByVal Value As ToyArgs) Implements IContainerEvents.ApplyTitle

    End Sub

    Private Function GetName() As String Implements IContainerEvents.GetName
        ' The identifier returned is a fixed string and does not follow the class name.
        Return "WellaLor.PanelSecurity"
    End Function

#End Region

End Class
