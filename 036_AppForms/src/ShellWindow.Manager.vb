Imports System.Runtime.CompilerServices

Partial Friend NotInheritable Class ShellWindow

    ''' <summary>
    ''' The registry key, under the program's settings key, that keeps the settings tree.
    ''' </summary>
    Public Const StoreName As String = "Options"

    ''' <summary>
    ''' The lists and helpers every shell shares, and the settings LoadStores reads.
    ''' </summary>
    Shared Sub New()
        _openWindows = New List(Of WindowInfo)()
        _hookedWindows = New List(Of StoredWindowRule)()
        _pendingHooks = New List(Of StoredWindowRule)()
        _messageProxies = New List(Of LiveWindowRule)()
        ActiveWindows = New ShellWindowList()
        _pendingItems = New List(Of ShellItem)()
        _themeSubscriber = New ShellSubscriber()
        _popupController = New PopupController()
        _systemWatcher = New PopupController()
        _tickTimer = New Timer With {.Interval = 500}
        _themeMonitor = Display.Instance
        LoadStores()
    End Sub

    ''' <summary>
    ''' Reads the settings tree from the program's key (Settings: the options; ExcludedWindows: the
    ''' windows left alone; Programs: the program rules with their own options) and builds the rule
    ''' lists from it.
    ''' </summary>
    Public Shared Sub LoadStores()
        ProgramStore = Nothing
        Using key As Microsoft.Win32.RegistryKey = AppDataPaths.GetSettingsKey().OpenSubKey(StoreName)
            If key IsNot Nothing Then ProgramStore = SkinSource.RegistryLoader.FromRegistryKey(key)
        End Using
        If ProgramStore Is Nothing Then ProgramStore = New SkinSource With {.Name = StoreName}
        SettingsStore = ProgramStore.GetSection("Settings")
        TaskbarStore = ProgramStore.GetSection("ExcludedWindows")
        StartMenuStore = ProgramStore.GetSection("Programs")
        _defaultTheme = New OptionReader(SettingsStore)
        ReloadHooks()
        ReloadWindows()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Writes the settings tree to the program's key.
    ''' </summary>
    Public Shared Sub SaveStores()
        SkinSource.RegistryLoader.WriteKey(ProgramStore, AppDataPaths.GetSettingsKey())
    End Sub

#Region "Options"
    Private _binder As OptionReader
    Private ReadOnly _shownFeatures As New HashSet(Of Feature)

    ''' <summary>
    ''' The option panel this settings-only shell fills.
    ''' </summary>
    Public Sub InConstructer(ByVal panel As OptionPanel)
        _parentWindow = panel
    End Sub

    ''' <summary>
    ''' Fills the option panel: the global and general switches, and the tree of the actions with
    ''' the groups holding theirs.
    ''' </summary>
    Public Sub LoadAction()
        Dim panel As OptionPanel = _parentWindow
        _binder = New OptionReader(_themeStore)
        If Not panel.GlobalTab.IsDisposed Then
            _binder.BindCheckBox(panel.TurnOnOffCheckBox, "TurnOnOff", False)
            _binder.BindSetting(panel.TurnOnOffRow, "TurnOnOffHotKey", 0)
            _binder.BindCheckBox(panel.ShowMenuCheckBox, "ShowMenu", False)
            _binder.BindSetting(panel.ShowMenuRow, "ShowMenuHotKey", 0)
            _binder.BindCheckBox(panel.ShowMenuExCheckBox, "ShowMenuEx", False)
            _binder.BindSetting(panel.ShowMenuExRow, "ShowMenuExHotKey", 0)
            _binder.BindSetting(panel.ButtonSkinEditor, "ButtonSkin", 0)
            _binder.BindCheckBox(panel.ShowTipCheckBox, "ShowTip", True)
        End If
        _binder.BindCheckBox(panel.EnableMenusCheckBox, "EnableMenu", True)
        _binder.BindCheckBox(panel.EnableTitleButtonsCheckBox, "EnableButton", True)
        _binder.BindCheckBox(panel.EnableHotKeysCheckBox, "EnableHotKey", True)
        _binder.LoadControls()
        panel.TreeImages.Images.Clear()
        For Each item As Feature In _features
            panel.ActionTree.Nodes.Add(NodeOf(item))
        Next
        AddHandler panel.ActionTree.AfterSelect, AddressOf ShowActionPanel
        AddHandler panel.ActionTree.ItemDrag, AddressOf DragAction
        AddHandler panel.ActionTree.DragOver, AddressOf DragActionOver
        AddHandler panel.ActionTree.DragDrop, AddressOf DropAction
    End Sub

    Private Function NodeOf(ByVal item As Feature) As TreeNode
        Dim node As New TreeNode(item.GetDescription) With {.Tag = item, .Name = item.Name, .Checked = item.IsChecked()}
        If item.Icon IsNot Nothing Then
            _parentWindow.TreeImages.Images.Add(item.Icon)
            node.ImageIndex = _parentWindow.TreeImages.Images.Count - 1
            node.SelectedImageIndex = node.ImageIndex
        End If
        If TypeOf item Is FeatureGroup Then
            For Each child As Feature In DirectCast(item, FeatureGroup).GetItems()
                node.Nodes.Add(NodeOf(child))
            Next
            node.Expand()
        End If
        Return node
    End Function

    ''' <summary>
    ''' Shows the panel of the selected action to the right of the tree.
    ''' </summary>
    Private Sub ShowActionPanel(ByVal sender As Object, ByVal e As TreeViewEventArgs)
        Dim item As Feature = TryCast(e.Node.Tag, Feature)
        _parentWindow.DeleteGroupButton.Enabled = TypeOf item Is FeatureGroup
        If _hostControl IsNot Nothing Then _hostControl.Visible = False
        _hostControl = Nothing
        If item Is Nothing Then Return
        Dim control As UserControl = item.BuildPanel
        If control Is Nothing Then Return
        If control.Parent Is Nothing Then _parentWindow.AddControlToBar(control)
        control.Visible = True
        _hostControl = control
        _shownFeatures.Add(item)
    End Sub

    Private Sub DragAction(ByVal sender As Object, ByVal e As ItemDragEventArgs)
        _parentWindow.ActionTree.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    Private Sub DragActionOver(ByVal sender As Object, ByVal e As DragEventArgs)
        e.Effect = If(e.Data.GetDataPresent(GetType(TreeNode)), DragDropEffects.Move, DragDropEffects.None)
    End Sub

    ''' <summary>
    ''' An action dropped on a group goes into it; dropped on an action, it goes before it.
    ''' </summary>
    Private Sub DropAction(ByVal sender As Object, ByVal e As DragEventArgs)
        Dim tree As TreeView = _parentWindow.ActionTree
        Dim node As TreeNode = DirectCast(e.Data.GetData(GetType(TreeNode)), TreeNode)
        Dim target As TreeNode = tree.GetNodeAt(tree.PointToClient(New Point(e.X, e.Y)))
        If target Is Nothing OrElse target Is node OrElse TypeOf node.Tag Is FeatureGroup AndAlso target.Parent IsNot Nothing Then Return
        node.Remove()
        If TypeOf target.Tag Is FeatureGroup AndAlso Not TypeOf node.Tag Is FeatureGroup Then
            target.Nodes.Add(node)
            target.Expand()
        ElseIf target.Parent Is Nothing Then
            tree.Nodes.Insert(target.Index, node)
        Else
            target.Parent.Nodes.Insert(target.Index, node)
        End If
        tree.SelectedNode = node
    End Sub

    Public Sub UnLoad()
        RemoveHandler _parentWindow.ActionTree.AfterSelect, AddressOf ShowActionPanel
        RemoveHandler _parentWindow.ActionTree.ItemDrag, AddressOf DragAction
        RemoveHandler _parentWindow.ActionTree.DragOver, AddressOf DragActionOver
        RemoveHandler _parentWindow.ActionTree.DragDrop, AddressOf DropAction
        _hostControl = Nothing
    End Sub

    ''' <summary>
    ''' A new empty group at the end of the tree, named "Group" with the first free number.
    ''' </summary>
    Public Sub AddGroup()
        Dim tree As TreeView = _parentWindow.ActionTree
        Dim number As Integer = 1
        While tree.Nodes.ContainsKey("Group " & number)
            number += 1
        End While
        Dim node As TreeNode = NodeOf(New FeatureGroup(Me, "Group " & number))
        tree.Nodes.Add(node)
        tree.SelectedNode = node
    End Sub

    Public Sub ResetActiveAction()
        Dim node As TreeNode = _parentWindow.ActionTree.SelectedNode
        If node IsNot Nothing Then DirectCast(node.Tag, Feature).ResetSettings()
    End Sub

    ''' <summary>
    ''' Keeps the switches, each action's place, group and check, and the panels' values, then
    ''' writes the settings to the registry.
    ''' </summary>
    Public Sub SaveAction()
        _binder.SaveControls()
        Dim order As Integer
        Dim groups As New List(Of String)
        For Each node As TreeNode In _parentWindow.ActionTree.Nodes
            SaveNode(node, "", order, groups)
        Next
        Dim groupStore As SkinSource = _themeStore.GetSection("Groups")
        groupStore.Childs.RemoveAll(Function(group) Not groups.Contains(group.Name))
        SaveStores()
        LoadSettings()
    End Sub

    Private Sub SaveNode(ByVal node As TreeNode, ByVal group As String, ByRef order As Integer, ByVal groups As List(Of String))
        Dim item As Feature = DirectCast(node.Tag, Feature)
        item.SaveOptions(node.Checked, group, order, _shownFeatures.Contains(item))
        order += 1
        If TypeOf item Is FeatureGroup Then
            groups.Add(item.Name)
            For Each child As TreeNode In node.Nodes
                SaveNode(child, item.Name, order, groups)
            Next
        End If
    End Sub
#End Region

#Region "Window messages"
    Private Sub OnActivate(ByVal state As ActivateState)
        _isActive = state <> ActivateState.WA_INACTIVE
        If Not _isActive Then RunTriggers(Feature.Trigger.Inactivate)
    End Sub

    Private Sub BeginSizeMove()
        _isFrozen = True
    End Sub

    Private Sub EndSizeMove()
        _isFrozen = False
        _bounds = _hostWindow.GetBounds().ToRectangle()
    End Sub

    Private Sub HandleNcActivate(ByVal active As Boolean)
        _isActive = active
        PaintFrame(IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Draws the title buttons of the active actions over the caption.
    ''' </summary>
    Private Sub PaintFrame(ByVal region As IntPtr)
        If _canvas Is Nothing OrElse _activeButtons Is Nothing Then Return
        For Each item As Feature In _activeFeatures
            Dim state As Integer = If(item.IsPressed(), 2, If(item Is _hoverItem, 1, If(_isActive, 0, 3)))
            _activeButtons.Draw(_canvas, item.GetBounds(), state)
            If item.Icon IsNot Nothing Then _canvas.DrawImage(item.Icon, Rectangle.Inflate(item.GetBounds(), -2, -2))
        Next
    End Sub

    ''' <summary>
    ''' Tracks the title button under the mouse; its tip shows after the timer's wait.
    ''' </summary>
    Private Sub HandleNcMouseMove(ByVal point As Point)
        point.Offset(-_bounds.X, -_bounds.Y)
        Dim hover As Feature = Nothing
        For Each item As Feature In _activeFeatures
            If PointHitTester.HitTest(point, item.GetBounds(), True) Then hover = item
        Next
        If hover Is _hoverItem Then Return
        _hoverItem = hover
        _tickTimer.Stop()
        _popupController.Hide()
        If hover IsNot Nothing AndAlso _showTip Then
            _themeFileName = hover.GetToolTip()
            _tickTimer.Start()
        End If
        PaintFrame(IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' While the user moves the window, the Mouse action snaps it to the working area's edges.
    ''' </summary>
    Private Sub OnPositionChanging(ByRef rect As NativeRect, ByRef changed As Boolean)
        If Not _isFrozen Then Return
        Dim mouse As MousePlugin = _features.OfType(Of MousePlugin)().FirstOrDefault()
        If mouse Is Nothing Then Return
        Dim bounds As Rectangle = rect.ToRectangle()
        If mouse.Snap(bounds) Then
            rect = NativeRect.FromRectangle(bounds)
            changed = True
        End If
    End Sub

    Private Sub OnPositionChanged(ByVal rect As NativeRect)
        _bounds = _hostWindow.GetBounds().ToRectangle()
        LayoutItems(LayoutLevel.Position)
    End Sub

    Private Sub OnStyleChanged(ByVal which As CommandId)
        _titleInfo = _hostWindow.GetStyle()
        _extendedStyle = _hostWindow.GetExStyle()
        _hasCaption = _hostWindow.HasCaption()
        LayoutItems(LayoutLevel.Metrics)
    End Sub

    ''' <summary>
    ''' A click of the Close button goes first to the action that takes it (minimize to the tray
    ''' or to the screen, or the close guard).
    ''' </summary>
    Private Sub HandleSysCommand(ByVal command As SysCommand, ByVal lParam As IntPtr, ByRef handled As Boolean)
        If command <> SysCommand.SC_CLOSE OrElse lParam = IntPtr.Zero Then Return
        For Each item As Feature In _features
            If item.RunTrigger(Feature.Trigger.CloseButton) Then
                handled = True
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' A hot key: the actions it belongs to run, those in groups too.
    ''' </summary>
    Private Sub HandleShellItem(ByVal key As ShellItem)
        For Each item As Feature In _features
            Dim group As FeatureGroup = TryCast(item, FeatureGroup)
            For Each member As Feature In If(group Is Nothing, New Feature() {item}, group.GetItems().ToArray())
                If member.Has(Feature.Capability.ShellItem) AndAlso ShellItem.AreEqual(member.GetShellItem(), key) Then member.RunTrigger(Feature.Trigger.HotKey)
            Next
        Next
    End Sub

    Private Sub RunTriggers(ByVal kind As Feature.Trigger)
        For Each item As Feature In _features
            item.RunTrigger(kind)
        Next
    End Sub
#End Region
End Class

''' <summary>
''' A settings section's defaults: RestoreDefaults drops the options kept in it, so each reads its
''' default again; a program rule keeps its own keys.
''' </summary>
Friend NotInheritable Class SourceHolder(Of T)
    Private Shared ReadOnly RuleKeys As String() = {"Enabled", "MatchClassName", "ClassName", "MatchCaption", "Caption", "ExactCaption", "MatchProgram", "Program", "ExactProgram", "Icon"}
    Private ReadOnly _source As SkinSource

    Public Sub New(ByVal source As SkinSource)
        _source = source
    End Sub

    Public Sub RestoreDefaults()
        _source.Childs.Clear()
        _source.Settings.RemoveAll(Function(setting) Array.IndexOf(RuleKeys, setting.Key) < 0)
    End Sub
End Class

Friend Module SettingsSourceExtensions
    <Extension()>
    Public Function GetHolder(ByVal source As SkinSource) As Object
        Return New SourceHolder(Of SkinSource)(source)
    End Function
End Module
