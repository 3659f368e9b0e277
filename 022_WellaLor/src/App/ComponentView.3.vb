' A Windows Forms panel for desktop and Explorer icon tweaks: it binds check boxes and numeric
' spinners to SystemHelper.Tweaks settings, and fills six list views with shell items whose
' checked state shows whether each item is shown. The tab handler runs the loading work through
' ConfirmedTask once per flag reset, and ReadValue clears those flags. InitializePanels and
' OnRefresh use the same load sequence. The shared loadingItems flag keeps OnItemCheck from
' writing item state back while the lists are being filled. Each list item's Tag carries a
' ColumnEntry, and OnItemCheck uses it to pick which hidden or non-enumerated setter to call.
Imports System.IO
Imports c
Imports c.c

Namespace App
    Friend NotInheritable Partial Class ComponentView
        Inherits System.Windows.Forms.UserControl
        Implements IPolicy, IPanelHost

        ''' <summary>
        ''' Eight prompts handed to HelpRegistry.LoadStrings under the given key in the constructor;
        ''' their position in the array is the only thing that tells them apart here.
        ''' </summary>
        Dim messages() As String = {"Bạn cần đặt tên cho thư mục", "Bạn cần chọn đường dẫn cho thư mục", "Bạn cần chọn ít nhất 1 chỗ để tạo thư mục này", "Các lối tắt đã được tạo trên bàn làm việc ,bạn có thể đặt nó ở chỗ nào tùy thích", "Bạn có chắc là muốn xóa những thư mục được chọn không ? Việc này sẽ không thể làm ngược lại", "Đừng copy 'My Documents' đến 'My Computer' và 'Control Panel'", "Cái này không xóa khỏi Desktop được", "Nhiều giá trị , click để thay đổi"}

        ''' <summary>
        ''' InitializeComponent must run first, because viewHost is a designer-created field and is
        ''' Nothing until then; Prepare is then called before Initialize.
        ''' </summary>
        Public Sub New()
            InitializeComponent()
            Me.viewHost.Prepare()
            Me.viewHost.Initialize()
            HelpRegistry.LoadStrings(messages, "WellaLor.PanelDesktop.Strings")
        End Sub

        ''' <summary>
        ''' Places the toolbar, then binds each control to its tweak. The numeric-with-reset
        ''' bindings also take a reset button and pass their label in the related-controls array.
        ''' The Documents binding is the only one that passes other check boxes (recycleCheck and
        ''' optionCheck1) as related controls.
        ''' </summary>
        Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Me.toolbarPanel.Location = New Point(6, 52)
            SettingsCollection.BindCheckBox(SystemHelper.Tweaks.Option1, Me.optionCheck1, New Control() {})
            SettingsCollection.BindCheckBox(SystemHelper.Tweaks.Option2, Me.optionCheck2, New Control() {})
            SettingsCollection.BindCheckBox(SystemHelper.Tweaks.Option5, Me.optionCheck5, New Control() {})
            SettingsCollection.BindCheckBox(SystemHelper.Tweaks.Option3, Me.optionCheck3, New Control() {})
            SettingsCollection.BindCheckBox(SystemHelper.Tweaks.Option4, Me.optionCheck4, New Control() {})
            SettingsCollection.BindNumericWithReset(SystemHelper.Tweaks.SortOrder, Me.sortOrderSpinner, Me.sortOrderResetButton, New Control() {Me.sortOrderLabel})
            SettingsCollection.BindNumericWithReset(SystemHelper.Tweaks.MaxCachedIcons, Me.cachedIconsSpinner, Me.cachedIconsResetButton, New Control() {Me.cachedIconsLabel})
            SettingsCollection.BindNumericWithReset(SystemHelper.Tweaks.ShellIconSize, Me.iconSizeSpinner, Me.iconSizeResetButton, New Control() {Me.iconSizeLabel})
            SettingsCollection.BindCheckBox(SystemHelper.Tweaks.SystemIcons, Me.systemIconsCheck, New Control() {})
            SettingsCollection.BindCheckBox(SystemHelper.Tweaks.Network, Me.networkCheck, New Control() {})
            SettingsCollection.BindCheckBox(SystemHelper.Tweaks.Recycle, Me.recycleCheck, New Control() {})
            SettingsCollection.BindCheckBox(SystemHelper.Tweaks.ControlPanel, Me.controlPanelCheck, New Control() {})
            SettingsCollection.BindCheckBox(SystemHelper.Tweaks.Documents, Me.documentsCheck, New Control() {Me.recycleCheck, Me.optionCheck1})
            SettingsCollection.BindNumeric(SystemHelper.Tweaks.IconSpacing, Me.spacingSpinner, New Control() {})
            SettingsCollection.BindNumeric(SystemHelper.Tweaks.IconHeight, Me.heightSpinner, New Control() {})
            SettingsCollection.BindNumeric(SystemHelper.Tweaks.IconWidth, Me.widthSpinner, New Control() {})
            SettingsCollection.BindNumeric(SystemHelper.Tweaks.IconScale, Me.scaleSpinner, New Control() {})
        End Sub

#Region "FixType"
        ''' <summary>
        ''' detectingFolder and selectionBusy make each tab's load run only once, until ReadValue
        ''' clears them.
        ''' </summary>
        Dim detectingFolder As Boolean
        Dim selectionBusy As Boolean
        ''' <summary>
        ''' Resetting both flags lets the next selection of the desktop or Explorer tab start its
        ''' load again.
        ''' </summary>
        Private Sub ReadValue() Implements IPolicy.ReadValue
            Me.detectingFolder = False
            selectionBusy = False
        End Sub
        Private Sub OnTabSelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabControl.SelectedIndexChanged
            If Me.tabControl.SelectedTab Is Me.desktopTab Then
                ' The flag is set before Invoke, so a selection change raised while the task runs
                ' will not queue a second load.
                If Not Me.selectionBusy Then
                    Me.selectionBusy = True
                    ' The sender is the tab control, so LogPath gets that control's name rather
                    ' than the tab's name, unlike the literal used on the Explorer branch.
                    Dim ts2 As Control = CType(sender, Control)
                    SystemHelper.LogPath = ts2.Name
                    Dim p As ConfirmedTask = New ConfirmedTask
                    p.AddFunction(AddressOf LoadDesktopTab)
                    p.Invoke()
                End If
            ElseIf Me.tabControl.SelectedTab Is Me.explorerTab Then
                If Not Me.detectingFolder Then
                    Me.detectingFolder = True
                    SystemHelper.LogPath = "DetectSpecialFolder"
                    Dim p As ConfirmedTask = New ConfirmedTask
                    p.AddFunction(AddressOf Me.DetectSpecialFolders)
                    p.Invoke()
                End If
            End If
        End Sub

        Private Sub RefreshIcons(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ExplorerRestarter.Restart()
        End Sub

        ''' <summary>
        ''' File.Delete raises no error when IconCache.db is absent, but it still throws if the file
        ''' is locked or access is denied.
        ''' </summary>
        Private Sub DeleteIconCache(ByVal sender As System.Object, ByVal e As System.EventArgs)
            File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\IconCache.db")
        End Sub

        Private Sub OpenDesktopIconSettings(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' The path literal has no leading backslash, so LocalMachineSoftware must end with one
            ' for the key path to join correctly.
            RegistryRedirector.OpenKeyTracked(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\Explorer\Desktop\NameSpace\{645FF040-5081-101B-9F08-00AA002F954E}", True)
        End Sub

        Private Sub OpenDisplaySettings(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Wait is False, so Shell returns as soon as the control panel process starts and the
            ' -1 timeout has no effect.
            Shell("rundll32.exe shell32.dll,Control_RunDLL desk.cpl,,2", AppWinStyle.NormalFocus, False, -1)
        End Sub

        Private Sub SyncSpinnerValue(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' CDec throws if the text is empty or not numeric, and setting Value throws
            ' ArgumentOutOfRangeException if the number lies outside the target spinner's Minimum
            ' and Maximum.
            Me.iconSizeSpinner.Value = CDec(Me.sortOrderSpinner.Text)
        End Sub
#End Region
#Region "Lấy các folder đặc biệt "
        ''' <summary>
        ''' defaultIcon is the fallback for items whose own icon cannot be loaded. listViews maps
        ''' indexes 0 to 3 onto the SpecialFolder values of the same number, while 4 and 5 hold
        ''' lists filled by their own loaders.
        ''' </summary>
        Dim defaultIcon As Icon
        Dim listViews() As ListView = New ListView(5) {}
        Dim itemList As List(Of ShellClass) = New List(Of ShellClass)
        Private Sub InitializePanels()

            ' listImages is cleared before any loader runs, because CreateListItem adds one image
            ' per item under its icon key.
            Me.defaultIcon = ExplorerRestarter.GetIcon("Shell32.dll,0")
            Me.listImages.Images.Clear()

            Me.listViews(0) = Me.desktopList
            Me.listViews(1) = Me.computerList
            Me.listViews(2) = Me.networkList
            Me.listViews(3) = Me.controlPanelList
            Me.listViews(4) = Me.standardList
            Me.listViews(5) = Me.namespaceList

            ' LoadAllLists fills only indexes 0 to 3, so the standard and namespace lists need
            ' their own calls. ClearSelection runs last, after every list has been rebuilt.
            Me.LoadAllLists()
            Me.LoadStandardItems()
            Me.LoadNamespaceItems()
            Me.LoadShellItems()
            Me.ClearSelection()

        End Sub
        Private loadingItems As Boolean
        ''' <summary>
        ''' Setting Checked on a list item raises ItemCheck, so loadingItems stays True for the
        ''' whole loop to make OnItemCheck ignore those changes.
        ''' </summary>
        Private Sub LoadAllLists()
            Me.loadingItems = True
            Dim index As Integer
            For index = 0 To 3
                Me.LoadListView(index)
            Next
            Me.loadingItems = False
        End Sub
        ''' <summary>
        ''' This method does not set loadingItems itself; callers must set it around the call or
        ''' every Checked assignment will write back to the shell item.
        ''' </summary>
        Private Sub LoadListView(ByVal numberListView As Integer)
            Me.listViews(numberListView).Items.Clear() 'Xóa listview để tránh thêm 1 lần nữa
            Dim folder As ShellClass.SpecialFolder = CType(numberListView, ShellClass.SpecialFolder)
            For Each item As ShellClass In ShellClass.EnumerateNamespace(CType(numberListView, ShellClass.SpecialFolder))
                Dim li As ListViewItem = Me.CreateListItem(item)
                ' The checked state means "shown": index 0 reads the desktop hidden flag, index 1
                ' the computer hidden flag, and indexes 2 and 3 the non-enumerated flag.
                Select Case numberListView
                    Case 0
                        li.Checked = Not item.IsDesktopIconHidden()
                    Case 1
                        li.Checked = Not item.IsComputerIconHidden()
                    Case Else
                        li.Checked = Not item.IsNonEnumerated()
                End Select
                Me.listViews(numberListView).Items.Add(li)
                ' The ColumnEntry records which folder the item came from, and OnItemCheck uses
                ' that folder to choose the matching setter.
                li.Tag = New ColumnEntry(folder, item)
            Next
        End Sub
        ''' <summary>
        ''' Hiển thị mặt hàng trên Desktop mà bạn có thể ẩn đi
        ''' </summary>
        Private Sub LoadStandardItems()
            Me.loadingItems = True
            Me.standardList.Items.Clear()
            Dim list As String() = New String() {"{2559a1f0-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f1-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f2-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f3-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f4-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f5-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f7-21d7-11d4-bdaf-00c04f60b9f0}"}
            For Each item As String In list
                Dim me2 As New ShellClass(item, False, True)
                ' Items reported as missing are skipped, so the list can have fewer than eight
                ' rows.
                If Not me2.IsMissing Then
                    Dim li As ListViewItem = Me.CreateListItem(me2)
                    li.Checked = Not me2.IsNonEnumerated()
                    Me.standardList.Items.Add(li)
                    ' SpecialFolder.Count matches neither Desktop nor MyComputer, so a check
                    ' change on these rows goes to the non-enumerated case in OnItemCheck.
                    li.Tag = New ColumnEntry(ShellClass.SpecialFolder.Count, me2)
                End If
            Next
            Me.loadingItems = False
        End Sub
        ''' <summary>
        ''' Các folder hiển thị trên Desktop - Tức FULL list những cái có thể ẩn đi trên desktop
        ''' </summary>
        Private Sub LoadNamespaceItems()
            Me.loadingItems = True
            Me.namespaceList.Items.Clear()
            ' Several GUIDs here also appear in the standard list, so one shell item can show in
            ' both lists. A check change in one list does not reload the other.
            Dim list3() As String = {"{21EC2020-3AEA-1069-A2DD-08002B30309D}", "{1f4de370-d627-11d1-ba4f-00a0c91eedba}", "{ff393560-c2a7-11cf-bff4-444553540000}", "{871c5380-42a0-1069-a2ea-08002b30309d}", "{20d04fe0-3aea-1069-a2d8-08002b30309d}", "{450d8fba-ad25-11d0-98a8-0800361b1103}", "{208d2c60-3aea-1069-a2d7-08002b30309d}", "{afdb1f70-2a4c-11d2-9039-00c04f8eeb3e}", "{7be9d83c-a729-4d97-b5a7-1b7313c39e0a}", "{645ff040-5081-101b-9f08-00aa002f954e}", "{e17d4fc0-5564-11d1-83f2-00a0c90dc849}", "{48e7caab-b918-4e58-a94d-505519c795dc}", "{7bd29e00-76c1-11cf-9dd0-00a0c9034933}", "{bdeadf00-c265-11d0-bced-00a0c90ab50f}", "{d20ea4e1-3957-11d2-a40b-0c5020524153}", "{d20ea4e1-3957-11d2-a40b-0c5020524152}", "{7007acc7-3202-11d1-aad2-00805fc1270e}", "{2227a280-3aea-1069-a2de-08002b30309d}", "{e211b736-43fd-11d1-9efb-0000f8757fcd}", "{d6277990-4c6a-11cf-8d87-00aa0060f5bf}", "{6dfd7c5c-2451-11d3-a299-00c04f8ef6af}", "{0df44eaa-ff21-4412-828e-260a8728e7f1}", "{7a9d77bd-5403-11d2-8785-2e0420524153}", "{d4480a50-ba28-11d1-8e75-00c04fa31a86}", "{85bbd920-42a0-1069-a2e4-08002b30309d}", "{2559a1f5-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f1-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f4-21d7-11d4-bdaf-00c04f60b9f0}", "{2728520d-1ec8-4c68-a551-316b684c4ea7}", "{2559a1f3-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f0-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f2-21d7-11d4-bdaf-00c04f60b9f0}"}
            For Each item As String In list3
                Dim halo3 As New ShellClass(item, False, True)
                If Not halo3.IsMissing Then
                    Dim li As ListViewItem = Me.CreateListItem(halo3)
                    li.Checked = Not halo3.IsNonEnumerated()
                    Me.namespaceList.Items.Add(li)
                    li.Tag = New ColumnEntry(ShellClass.SpecialFolder.Count, halo3)
                End If
            Next
            Me.loadingItems = False
        End Sub
        Private Function CreateListItem(ByVal item As ShellClass) As ListViewItem
            Dim li As New ListViewItem()
            ' The text is the resolved name and the image key is the item's default icon string.
            ' Items with the same icon string therefore share one key.
            li.Text = item.ResolvedName()
            Dim itemIcon As Icon
            Dim iconKey As String = item.DefaultIcon()
            itemIcon = ExplorerRestarter.GetIcon(iconKey)
            If itemIcon Is Nothing Then itemIcon = Me.defaultIcon
            ' Any exception from adding the image is swallowed, and the item is then shown with
            ' text only and no ImageKey.
            Try
                Me.listImages.Images.Add(iconKey, itemIcon)
                li.ImageKey = iconKey
            Catch
            End Try
            Return li
        End Function
        ''' <summary>
        ''' Hiển thị các icon phổ biến nhất mỗi máy có thể có,nhằm để xóa bỏ , thêm vào,che đi
        ''' </summary>
        Private Sub LoadShellItems()
            ' Unlike CreateListItem, this loader has no default-icon fallback, so items whose icon
            ' fails to load get no image. Each row shows the resolved name followed by the display
            ' name as a subitem.
            Me.shellList.Items.Clear()
            Me.shellImages.Images.Clear()
            Dim list As ListViewItem
            Dim ic1 As Icon
            Dim iconKey As String
            For Each item As ShellClass In ShellClass.GetNonEnumerated()
                list = Me.shellList.Items.Add(item.ResolvedName())
                list.SubItems.Add(item.DisplayName())
                list.Tag = New ColumnEntry(ShellClass.SpecialFolder.Count, item)
                iconKey = item.DefaultIcon()
                ic1 = ExplorerRestarter.GetIcon(iconKey)
                If ic1 IsNot Nothing Then
                    Try
                        Me.shellImages.Images.Add(iconKey, ic1)
                        list.ImageKey = iconKey
                    Catch
                    End Try
                End If
            Next
        End Sub
        ''' <summary>
        ''' ItemCheck fires before the item's Checked property changes, so Checked still holds the
        ''' old value here while e.NewValue holds the coming one.
        ''' </summary>
        Private Sub OnItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs)
            If Me.loadingItems = True Then Exit Sub
            If e.CurrentValue = e.NewValue Then Exit Sub
            Dim newValue As Boolean

            Dim listviewitemOperator As ListViewItem = CType(sender, ListView).Items(e.Index)
            Dim st1 As ShellClass = CType(listviewitemOperator.Tag, ColumnEntry).Item
            newValue = (e.NewValue = CheckState.Checked)
            Select Case CType(listviewitemOperator.Tag, ColumnEntry).Folder
                ' Example: ticking a desktop item gives newValue True; if it is currently hidden,
                ' IsDesktopIconHidden() returns True, which equals newValue, so
                ' SetDesktopIconHidden(False) shows it. If the state already matches, nothing is
                ' written.
                Case ShellClass.SpecialFolder.Desktop : If st1.IsDesktopIconHidden() = newValue Then st1.SetDesktopIconHidden(Not newValue)
                Case ShellClass.SpecialFolder.MyComputer : If st1.IsComputerIconHidden() = newValue Then st1.SetComputerIconHidden(Not newValue)
                Case Else
                    If st1.IsNonEnumerated() = newValue Then st1.SetNonEnumerated(Not newValue)
                    ' The shell list is reloaded only when one item or none is selected, or when
                    ' every other selected item already has the new state. A multi-item change
                    ' therefore reloads once, on the last item to switch.
                    If AllOtherSelectedMatch(CType(sender, ListView), listviewitemOperator, newValue) Then Me.LoadShellItems()
            End Select
        End Sub
#End Region
#Region "Common"
        ''' <summary>
        ''' Returns True for zero or one selected item. Otherwise it returns False at the first
        ''' selected item, other than exceptLi, whose Checked differs from valueItem. exceptLi is
        ''' skipped because its Checked still shows the value from before the change.
        ''' </summary>
        Private Shared Function AllOtherSelectedMatch(ByVal LV As ListView, ByVal exceptLi As ListViewItem, ByVal valueItem As Boolean) As Boolean
            If LV.SelectedItems.Count <= 1 Then Return True
            For Each itemSelection As ListViewItem In LV.SelectedItems
                If Not itemSelection Is exceptLi AndAlso itemSelection.Checked <> valueItem Then Return False
            Next
            Return True
        End Function

#End Region

        ''' <summary>
        ''' Indexes 0 to 3 enable all six controls. Indexes 4 and 5 disable spacing and sort order.
        ''' Index 6 disables all six controls and the desktop tab. Any other index leaves the
        ''' controls as they were, but the last line still enables the desktop tab.
        ''' </summary>
        Private Sub OnTabChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Me.ClearSelection()
            Dim selected As Integer = Me.viewTabs.SelectedIndex
            Select Case selected
                Case 0, 1, 2, 3
                    Me.controlPanelCheck.Enabled = True
                    Me.spacingSpinner.Enabled = True
                    Me.sortOrderSpinner.Enabled = True
                    Me.heightSpinner.Enabled = True
                    Me.iconSizeSpinner.Enabled = True
                    Me.cachedIconsSpinner.Enabled = True
                Case 4, 5
                    Me.controlPanelCheck.Enabled = True
                    Me.spacingSpinner.Enabled = False
                    Me.sortOrderSpinner.Enabled = False
                    Me.heightSpinner.Enabled = True
                    Me.iconSizeSpinner.Enabled = True
                    Me.cachedIconsSpinner.Enabled = True
                Case 6
                    Me.controlPanelCheck.Enabled = False
                    Me.spacingSpinner.Enabled = False
                    Me.sortOrderSpinner.Enabled = False
                    Me.heightSpinner.Enabled = False
                    Me.iconSizeSpinner.Enabled = False
                    Me.cachedIconsSpinner.Enabled = False
            End Select
            Me.desktopTab.Enabled = selected <> 6
        End Sub

        ''' <summary>
        ''' Same load order as InitializePanels, but listImages is not cleared and defaultIcon is
        ''' not reloaded, so the rebuilt lists add their images to the existing image list.
        ''' </summary>
        Private Sub OnRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs)
            LoadAllLists()
            LoadStandardItems()
            LoadNamespaceItems()
            LoadShellItems()
            ClearSelection()

        End Sub
        ''' <summary>
        ''' Needs listViews to have been filled by InitializePanels, since its entries are Nothing
        ''' before that. shellList is not in the array, so its selection is left unchanged.
        ''' </summary>
        Private Sub ClearSelection()
            Dim it As ListViewItem
            For Each item As ListView In Me.listViews
                For Each it In item.SelectedItems
                    it.Selected = False
                Next
            Next
        End Sub
    End Class
End Namespace
