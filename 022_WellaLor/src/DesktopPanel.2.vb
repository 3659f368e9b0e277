' Shows desktop-related registry entries in six check-box lists plus a folder list, and binds
' stored settings to the panel's controls when it loads. Selecting a page of TabControl2 starts
' RefreshEntryList or LoadIconsAsync through BackgroundRunner.a, and one flag per page stops a
' second start until ResetLoading clears both. LoadIconsAsync fills DesktopListListView, and then
' the loaders tag each item with an ItemTag holding its category and RegistryClassEntry.
' OnItemCheck reads that tag back to write the user's check into the entry, except while
' IsOperateWithCode marks a rebuild done in code.
Imports System.IO
Imports System.Threading

Friend NotInheritable Class DesktopPanel
    Implements IActivatable, IOptionsPage

#Region "Strings"
    ''' <summary>
    ''' These are Vietnamese defaults, handed to ResourceHelper.a in the constructor under the key
    ''' "WellaLor.PanelDesktop.Strings".
    ''' </summary>
    Private ReadOnly Strings() As String =
    {
        "Bạn cần đặt tên cho thư mục",
        "Bạn cần chọn đường dẫn cho thư mục",
        "Bạn cần chọn ít nhất 1 chỗ để tạo thư mục này",
        "Các lối tắt đã được tạo trên bàn làm việc ,bạn có thể đặt nó ở chỗ nào tùy thích",
        "Bạn có chắc là muốn xóa những thư mục được chọn không ? Việc này sẽ không thể làm ngược lại",
        "Đừng copy 'My Documents' đến 'My Computer' và 'Control Panel'",
        "Cái này không xóa khỏi Desktop được",
        "Nhiều giá trị , click để thay đổi"
    }
#End Region

    ''' <summary>
    ''' Set when the RecycleBin page starts loading; in this code only ResetLoading sets it back to
    ''' False.
    ''' </summary>
    Private AsyncRecycleBinItemsLoading As Boolean
    ''' <summary>
    ''' Set to True around code-driven list rebuilds so that OnItemCheck returns at once instead of
    ''' writing to entries.
    ''' </summary>
    Private IsOperateWithCode As Boolean
    ''' <summary>
    ''' Fallback icon for CreateListViewItem; LoadIconsAsync assigns it before any item is built.
    ''' </summary>
    Private Shell32Default As Icon
    ''' <summary>
    ''' Six slots: 0–3 are the group lists, 4 the namespace list and 5 the control panel list.
    ''' LoadItems casts slots 0–3 directly to EntryCategory values, and ClearSelections walks all
    ''' six, so they must be filled first.
    ''' </summary>
    Private DesktopListListView(5) As ListView
    Private EntryList As New List(Of RegistryClassEntry)
    Private AsyncDesktopIconsLoading As Boolean

    ''' <summary>
    ''' InitializeComponent must run first, because the handlers below attach to the controls it
    ''' creates.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.Content.c()
        Me.Content.b()
        ResourceHelper.a(Strings, "WellaLor.PanelDesktop.Strings")
        AddHandler Me.EnableButton.Click, AddressOf Me.EnableTweaks
        AddHandler Me.DisableButton.Click, AddressOf Me.DisableTweaks
        AddHandler Me.ToolStripButton10.Click, AddressOf Me.OpenSelectedPath
    End Sub

#Region "Tweaks"

    ''' <summary>
    ''' Each TweakBinder call pairs one HardwareTweaks setting with its control. The a overload
    ''' takes a check box, or a spinner with a button. The b overload takes a spinner alone. The
    ''' last array passes extra controls, and it is empty for most settings.
    ''' </summary>
    Private Sub OnLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Content.Location = New Point(6, 52)

        TweakBinder.a(AppSettings.HardwareTweaks.bsr, Me.KryptonCheckBox1, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.bss, Me.KryptonCheckBox2, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.bsv, Me.KryptonCheckBox3, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.bst, Me.KryptonCheckBox4, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.bsu, Me.KryptonCheckBox5, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.bsw, Me.NumericUpDown5, Me.KryptonButton1, New Control() {Me.Label1})
        TweakBinder.a(AppSettings.HardwareTweaks.bsx, Me.NumericUpDown6, Me.KryptonButton2, New Control() {Me.Label2})
        TweakBinder.a(AppSettings.HardwareTweaks.bsy, Me.NumericUpDown7, Me.KryptonButton3, New Control() {Me.Label3})
        TweakBinder.a(AppSettings.HardwareTweaks.bsz, Me.DesktopKindDesktop, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.bta, Me.DesktopKindMyComputer, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.btb, Me.DesktopKindRecycleBin, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.btc, Me.DesktopKindNetwork, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.btd, Me.DesktopKindIE, New Control() {Me.DesktopKindRecycleBin, Me.KryptonCheckBox1})
        TweakBinder.b(AppSettings.HardwareTweaks.bte, Me.NumericUpDown4, New Control() {})
        TweakBinder.b(AppSettings.HardwareTweaks.btf, Me.NumericUpDown3, New Control() {})
        TweakBinder.b(AppSettings.HardwareTweaks.btg, Me.NumericUpDown2, New Control() {})
        TweakBinder.b(AppSettings.HardwareTweaks.bth, Me.NumericUpDown1, New Control() {})
    End Sub

#End Region


#Region "#DesktopIconLayout"

    ''' <summary>
    ''' Clearing both flags lets the next selection of either page load it again.
    ''' </summary>
    Private Sub ResetLoading() Implements IActivatable.a
        AsyncRecycleBinItemsLoading = False
        AsyncDesktopIconsLoading = False
    End Sub

    ''' <summary>
    ''' If the DesktopIcon page is selected twice, only the first selection starts RefreshEntryList.
    ''' The second exits on the flag until ResetLoading runs. The RecycleBin page behaves the same
    ''' way.
    ''' </summary>
    Private Sub OnTabSelected(ByVal sender As Object,
                              ByVal e As EventArgs) Handles TabControl2.SelectedIndexChanged
        If Me.TabControl2.SelectedTab Is Me.DesktopIcon Then
            If AsyncDesktopIconsLoading Then Exit Sub
            AsyncDesktopIconsLoading = True
            Dim source As Control = CType(sender, Control)
            ' The sender is TabControl2, so Status receives that control's name.
            AppSettings.Status = source.Name
            Dim invoker = New ThreadStart(AddressOf Me.RefreshEntryList)

            Call BackgroundRunner.a(invoker, False)
        ElseIf Me.TabControl2.SelectedTab Is Me.RecycleBin Then
            If AsyncRecycleBinItemsLoading Then Exit Sub
            AsyncRecycleBinItemsLoading = True
            AppSettings.Status = "DetectSpecialFolder"
            Dim invoker = New ThreadStart(AddressOf Me.LoadIconsAsync)

            Call BackgroundRunner.a(invoker, False)
        End If
    End Sub

    Private Sub OnApplyClick(ByVal sender As Object, ByVal e As EventArgs)
        IconProvider.a()
    End Sub

    Private Sub OnClearIconCacheClick(sender As Object, e As EventArgs)
        ' File.Delete does nothing when the file is absent, but it throws if the file is locked.
        File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\IconCache.db")
    End Sub

    Private Sub OnRecycleBinClick(sender As Object, e As EventArgs)
        RegistryHelper2.cfv(RegistryHelper2.bmf & "Microsoft\Windows\CurrentVersion\Explorer\Desktop\NameSpace\{645FF040-5081-101B-9F08-00AA002F954E}", True)
    End Sub

    Private Sub OnDesktopIconsClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Control_RunDLL opens the desk.cpl applet, and the trailing 2 picks the page index it
        ' opens on.
        Shell("rundll32.exe shell32.dll,Control_RunDLL desk.cpl,,2", AppWinStyle.NormalFocus)
    End Sub

    Private Sub OnSpinnerTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The spinner text must parse as a decimal and lie inside NumericUpDown7's Minimum–Maximum
        ' range, or this line throws.
        Me.NumericUpDown7.Value = CDec(Me.NumericUpDown5.Text)
    End Sub

    ''' <summary>
    ''' The order matters: the fallback icon and the cleared image list must exist before any item
    ''' is created, and the array must be filled before LoadItems and ClearSelections index into it.
    ''' </summary>
    Private Sub LoadIconsAsync()
        Shell32Default = IconProvider.d("Shell32.dll,0")
        Me.IconImages.Images.Clear()
        DesktopListListView(0) = Me.GroupAList
        DesktopListListView(1) = Me.GroupBList
        DesktopListListView(2) = Me.GroupCList
        DesktopListListView(3) = Me.GroupDList
        DesktopListListView(4) = Me.NamespaceList
        DesktopListListView(5) = Me.ControlPanelList
        LoadSpecialFolders()
        LoadNamespaceItems()
        LoadControlPanelItems()
        LoadFolderItems()
        ClearSelections()
    End Sub

    ''' <summary>
    ''' LoadItems does not set the guard itself, so it relies on this wrapper.
    ''' </summary>
    Private Sub LoadSpecialFolders()
        IsOperateWithCode = True
        For index As Integer = 0 To 3
            LoadItems(index)
        Next
        IsOperateWithCode = False
    End Sub

    ''' <summary>
    ''' Checked is the negation of a state getter chosen by index: a() for 0, d() for 1, f() for 2
    ''' and 3. For example, at index 2 an entry whose f() returns False shows as checked. The tag is
    ''' set after Add, and OnItemCheck later reads its Group and Item2.
    ''' </summary>
    Private Sub LoadItems(ByVal index As Integer)
        DesktopListListView(index).Items.Clear()
        Dim group As RegistryClassEntry.EntryCategory = CType(index, RegistryClassEntry.EntryCategory)
        Dim item As ListViewItem
        For Each entry As RegistryClassEntry In RegistryClassEntry.cfu(CType(index, RegistryClassEntry.EntryCategory))
            item = CreateListViewItem(entry)
            Select Case index
                Case 0
                    item.Checked = Not entry.a()
                Case 1
                    item.Checked = Not entry.d()
                Case Else
                    item.Checked = Not entry.f()
            End Select
            DesktopListListView(index).Items.Add(item)
            item.Tag = New ItemTag(group, entry)
        Next
    End Sub

    ''' <summary>
    ''' Each of the eight fixed keys gets its own RegistryClassEntry, and a key is skipped when bmb
    ''' is True. The items are tagged Group_Default, so OnItemCheck handles them through f() and
    ''' c().
    ''' </summary>
    Private Sub LoadNamespaceItems()
        IsOperateWithCode = True
        Me.NamespaceList.Items.Clear()
        Dim entry As RegistryClassEntry
        Dim item As ListViewItem
        For Each key As String In New String() {"{2559a1f0-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f1-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f2-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f3-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f4-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f5-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f7-21d7-11d4-bdaf-00c04f60b9f0}"}
            entry = New RegistryClassEntry(key, False, True)
            If Not entry.bmb Then
                item = CreateListViewItem(entry)
                item.Checked = Not entry.f()
                Me.NamespaceList.Items.Add(item)
                item.Tag = New ItemTag(RegistryClassEntry.EntryCategory.Group_Default, entry)
            End If
        Next
        IsOperateWithCode = False
    End Sub

    ''' <summary>
    ''' Thirty-two fixed keys go through the same filtering as LoadNamespaceItems. Six of the
    ''' 2559a1f… keys also appear in the namespace list, and each list holds a separate entry object
    ''' for them.
    ''' </summary>
    Private Sub LoadControlPanelItems()
        IsOperateWithCode = True
        Me.ControlPanelList.Items.Clear()
        Dim entry As RegistryClassEntry
        Dim item As ListViewItem
        For Each key As String In New String() {"{21EC2020-3AEA-1069-A2DD-08002B30309D}", "{1f4de370-d627-11d1-ba4f-00a0c91eedba}", "{ff393560-c2a7-11cf-bff4-444553540000}", "{871c5380-42a0-1069-a2ea-08002b30309d}", "{20d04fe0-3aea-1069-a2d8-08002b30309d}", "{450d8fba-ad25-11d0-98a8-0800361b1103}", "{208d2c60-3aea-1069-a2d7-08002b30309d}", "{afdb1f70-2a4c-11d2-9039-00c04f8eeb3e}", "{7be9d83c-a729-4d97-b5a7-1b7313c39e0a}", "{645ff040-5081-101b-9f08-00aa002f954e}", "{e17d4fc0-5564-11d1-83f2-00a0c90dc849}", "{48e7caab-b918-4e58-a94d-505519c795dc}", "{7bd29e00-76c1-11cf-9dd0-00a0c9034933}", "{bdeadf00-c265-11d0-bced-00a0c90ab50f}", "{d20ea4e1-3957-11d2-a40b-0c5020524153}", "{d20ea4e1-3957-11d2-a40b-0c5020524152}", "{7007acc7-3202-11d1-aad2-00805fc1270e}", "{2227a280-3aea-1069-a2de-08002b30309d}", "{e211b736-43fd-11d1-9efb-0000f8757fcd}", "{d6277990-4c6a-11cf-8d87-00aa0060f5bf}", "{6dfd7c5c-2451-11d3-a299-00c04f8ef6af}", "{0df44eaa-ff21-4412-828e-260a8728e7f1}", "{7a9d77bd-5403-11d2-8785-2e0420524153}", "{d4480a50-ba28-11d1-8e75-00c04fa31a86}", "{85bbd920-42a0-1069-a2e4-08002b30309d}", "{2559a1f5-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f1-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f4-21d7-11d4-bdaf-00c04f60b9f0}", "{2728520d-1ec8-4c68-a551-316b684c4ea7}", "{2559a1f3-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f0-21d7-11d4-bdaf-00c04f60b9f0}", "{2559a1f2-21d7-11d4-bdaf-00c04f60b9f0}"}
            entry = New RegistryClassEntry(key, False, True)
            If Not entry.bmb Then
                item = CreateListViewItem(entry)
                item.Checked = Not entry.f()
                Me.ControlPanelList.Items.Add(item)
                item.Tag = New ItemTag(RegistryClassEntry.EntryCategory.Group_Default, entry)
            End If
        Next
        IsOperateWithCode = False
    End Sub

    ''' <summary>
    ''' Create ListViewItem for specified entry<br/>
    ''' Used for item in the namespace<br/>
    ''' But can be use for any <see cref="RegistryClassEntry"/>
    ''' </summary>
    Private Function CreateListViewItem(ByVal entry As RegistryClassEntry) As ListViewItem

        ' The text comes from h(), and the k() string serves both as the icon source and as the
        ' image-list key.
        Dim item As New ListViewItem
        item.Text = entry.h()
        Dim i16 As Icon
        Dim icon As String = entry.k()
        i16 = IconProvider.d(icon)
        ' If Shell32Default is also Nothing, Add throws, and the empty Catch leaves the item
        ' without an ImageKey.
        If i16 Is Nothing Then i16 = Shell32Default
        Try
            Me.IconImages.Images.Add(icon, i16)
            item.ImageKey = icon
        Catch
        End Try

        Return item
    End Function

    ''' <summary>
    ''' Rows come from RegistryClassEntry.cfr(), with h() as the text and i() as the second column.
    ''' Unlike CreateListViewItem, there is no fallback icon here: an entry whose icon cannot be
    ''' loaded gets no image. This method does not set IsOperateWithCode.
    ''' </summary>
    Private Sub LoadFolderItems()
        Me.FolderList.Items.Clear()

        Me.FolderImages.Images.Clear()

        Dim a As ListViewItem
        Dim i16 As Icon
        Dim iconkey As String
        For Each Kn As RegistryClassEntry In RegistryClassEntry.cfr()

            a = Me.FolderList.Items.Add(Kn.h())

            a.SubItems.Add(Kn.i())

            a.Tag = New ItemTag(RegistryClassEntry.EntryCategory.Group_Default, Kn)

            iconkey = Kn.k()
            i16 = IconProvider.d(iconkey)
            If i16 IsNot Nothing Then
                Try
                    Me.FolderImages.Images.Add(iconkey, i16)
                    a.ImageKey = iconkey
                Catch

                End Try
            End If

        Next
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the Checked property changes, so the new state is read from
    ''' e.NewValue. A list item shows Not getter, so a getter equal to k means the stored state
    ''' disagrees, and the setter receives Not k. For example, a Group_A item is unchecked because
    ''' a() is True; checking it makes k True, a() equals k, and g(False) is called. Indeterminate
    ''' counts as unchecked.
    ''' </summary>
    Private Sub OnItemCheck(ByVal sender As Object,
                            ByVal e As ItemCheckEventArgs)

        If IsOperateWithCode Then Exit Sub
        If e.CurrentValue = e.NewValue Then Exit Sub

        Dim k As Boolean
        Dim l As ListViewItem = CType(sender, ListView).Items(e.Index)
        Dim t As RegistryClassEntry = CType(l.Tag, ItemTag).Item2
        k = e.NewValue = CheckState.Checked
        Select Case CType(l.Tag, ItemTag).Group
            Case RegistryClassEntry.EntryCategory.Group_A
                If t.a() = k Then t.g(Not k)
            Case RegistryClassEntry.EntryCategory.Group_B
                If t.d() = k Then t.b(Not k)
            Case Else
                If t.f() = k Then t.c(Not k)
                ' The folder list is reloaded only when the selection has at most one item, or
                ' when every other selected item already shows state k. With three items selected
                ' and two already checked, checking the third triggers the reload.
                If AllSelectedMatch(CType(sender, ListView), l, k) Then
                    LoadFolderItems()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The item being changed is skipped because its Checked property still holds the old value
    ''' during ItemCheck.
    ''' </summary>
    Private Shared Function AllSelectedMatch(ByVal view As ListView, ByVal item As ListViewItem, ByVal value As Boolean) As Boolean
        If view.SelectedItems.Count <= 1 Then Return True
        For Each i As ListViewItem In view.SelectedItems
            If i IsNot item AndAlso i.Checked <> value Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' For indexes 0–3 every list is enabled; for 4 and 5 GroupA and GroupD are disabled; for 6 all
    ''' lists and Panel2 are disabled. Any other index leaves the lists as they were, while Panel2
    ''' is enabled.
    ''' </summary>
    Private Sub OnTabIndexChanged(ByVal sender As Object,
                                  ByVal e As EventArgs)
        ClearSelections()
        Dim index = Me.TabControl1.SelectedIndex
        Select Case index
            Case 0, 1, 2, 3
                Me.GroupBList.Enabled = True
                Me.GroupDList.Enabled = True
                Me.GroupAList.Enabled = True
                Me.ControlPanelList.Enabled = True
                Me.NamespaceList.Enabled = True
                Me.GroupCList.Enabled = True
            Case 4, 5
                Me.GroupBList.Enabled = True
                Me.GroupDList.Enabled = False
                Me.GroupAList.Enabled = False
                Me.ControlPanelList.Enabled = True
                Me.NamespaceList.Enabled = True
                Me.GroupCList.Enabled = True
            Case 6
                Me.GroupBList.Enabled = False
                Me.GroupDList.Enabled = False
                Me.GroupAList.Enabled = False
                Me.ControlPanelList.Enabled = False
                Me.NamespaceList.Enabled = False
                Me.GroupCList.Enabled = False
        End Select
        Me.Panel2.Enabled = index <> 6
    End Sub

    ''' <summary>
    ''' This repeats the loading steps of LoadIconsAsync without resetting the fallback icon, the
    ''' image list or the array. It relies on an earlier LoadIconsAsync run having set them.
    ''' </summary>
    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As EventArgs)
        LoadSpecialFolders()
        LoadNamespaceItems()
        LoadControlPanelItems()
        LoadFolderItems()
        ClearSelections()
    End Sub

    ''' <summary>
    ''' Deselects items in all six lists so that the next check does not trigger AllSelectedMatch
    ''' against a stale selection.
    ''' </summary>
    Private Sub ClearSelections()
        Dim y As ListViewItem
        For Each x As ListView In DesktopListListView
            For Each y In x.SelectedItems
                y.Selected = False
            Next
        Next
    End Sub

#End Region
End Class
