' Edits the shell context-menu items kept under a subkey of HandlerKeys.ContextMenuHandlerKey,
' which is "RootMenu" or "CustomMenu" depending on IsRootMenu. TV holds the edited items, split
' into three sections by gray marker nodes whose Tag is a Level. TV2 lists the built-in items from
' ContextMenuExtension.GetDefaultItems. ReloadMenu fills TV first and then TV2, and the
' RootMenuItems flags record which built-ins TV already holds so that TV2 can leave them out in
' root mode. Selecting a custom node loads its settings into the editor fields; Apply_Child writes
' them back on the next selection change or on Apply, and Apply rewrites the whole subkey from TV
' and marks the context-menu cache for update.
Imports Microsoft.Win32
Imports System.IO

''' <summary>
''' Thành phần editor
''' </summary>
Friend NotInheritable Class MenuEditorControl
    Implements IMenuVisitor

    ''' <summary>
    ''' Labels of the three section markers; index 0 to 2 matches the Level values cast in
    ''' TVInitialize. They are registered with FormRegistry in the constructor and re-read by
    ''' Labelize.
    ''' </summary>
    Private Shared RootPositionText As String() = New String() {"Trên cùng", "Giữa", "Cuối cùng"}
    ''' <summary>
    ''' Raises DragOver and Dropped for TV, handled below to keep dropped items out of the marker
    ''' nodes.
    ''' </summary>
    Private WithEvents DragDropHelper As TreeBinder
    ''' <summary>
    ''' One flag per built-in ItemID, 0 to 40, set when that item is already in TV. It is reset on
    ''' every root-mode load.
    ''' </summary>
    Private RootMenuItems(40) As Boolean

    Public Sub New()
        Me.InitializeComponent()
        ' Default selections for the editor combo boxes; they are overwritten each time a custom
        ' node is selected.
        Me.CbBType.SelectedIndex = 0
        Me.CbBWindowStyle.SelectedIndex = 1
        Me.CbBPriority.SelectedIndex = 3
        Me.TTP.LoadTexts()
        Me.TTP.ApplyTexts()
        FormRegistry.RegisterStrings(RootPositionText, "ShellExtension.MenuEditor.RootMenuItemPostions")
        Try
            ' The Personal folder's icon goes into IL first; any failure to get it is swallowed so
            ' the control still builds.
            Me.IL.Images.Add(New ShellFileInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal)).Icon(True))
        Catch
        End Try
        Me.DragDropHelper = New TreeBinder(Me.TV)
        Me.TV.ContextMenuStrip = New ContextMenuBuilder().Build(Me.TS)
        ' _RootMenu starts False, so assigning False to IsRootMenu later would not run the setup;
        ' calling it here opens the CustomMenu key and wires TV2 for check-box mode.
        If Not Me.IsRootMenu Then
            Me.TSMIAddTemplate_CheckedChanged()
        End If
    End Sub
    Private _RootMenu As Boolean
    Public Property IsRootMenu() As Boolean
        Set(ByVal value As Boolean)
            ' The setup only reruns on a real change, which reopens RegCurrentMenu for the new
            ' mode and swaps TV2's handlers.
            If _RootMenu <> value Then
                Me._RootMenu = value
                Me.TSMIAddTemplate_CheckedChanged()
            End If
        End Set
        Get
            Return Me._RootMenu
        End Get
    End Property
    ''' <summary>
    ''' Subkey being edited under ContextMenuHandlerKey, created if absent; every load, Apply and
    ''' default reset works on it.
    ''' </summary>
    Private RegCurrentMenu As RegistryKey
    ''' <summary>
    ''' Applies the current mode: it picks the registry subkey and shows the copy command only in
    ''' root mode. TV2 becomes either a drag partner for TV (root) or a check-box list whose checks
    ''' update items at once (custom), and each branch detaches the handlers of the other mode.
    ''' </summary>
    Private Sub TSMIAddTemplate_CheckedChanged()
        Me.RegCurrentMenu = HandlerKeys.ContextMenuHandlerKey.CreateSubKey(If(IsRootMenu, "RootMenu", "CustomMenu"))
        Me.TSMICopyFromSimple.Visible = Me.IsRootMenu
        Me.TV2.CheckBoxes = Not Me.IsRootMenu
        If IsRootMenu Then
            RemoveHandler Me.TV2.AfterCheck, AddressOf TV2_AfterCheck
            AddHandler Me.TV2.ItemDrag, AddressOf TV2_ItemDrag
            AddHandler Me.TV2.DragEnter, AddressOf TV2_DragEnter
            AddHandler Me.TV2.DragDrop, AddressOf TV2_DragDrop
        Else
            AddHandler Me.TV2.AfterCheck, AddressOf TV2_AfterCheck
            RemoveHandler Me.TV2.ItemDrag, AddressOf TV2_ItemDrag
            RemoveHandler Me.TV2.DragEnter, AddressOf TV2_DragEnter
            RemoveHandler Me.TV2.DragDrop, AddressOf TV2_DragDrop
        End If
    End Sub

#Region "TV"
    ''' <summary>
    ''' True while ReloadMenu rebuilds the trees, so TV2_AfterCheck ignores the check states set
    ''' while nodes are created.
    ''' </summary>
    Private Initializing As Boolean
    ''' <summary>
    ''' TVInitialize must run before TVFInitialize: it fills RootMenuItems, which TVFInitialize
    ''' reads in root mode to leave out built-ins already in TV.
    ''' </summary>
    Public Sub ReloadMenu()
        Me.Initializing = True
        Me.TVInitialize()
        Me.TVFInitialize()
        Me.Initializing = False
    End Sub
    ''' <summary>
    ''' Section marker nodes. TV positions before RMIP_Center count as Low, positions before
    ''' RMIP_Bottom as Medium, and the rest as High.
    ''' </summary>
    Private RMIP_Top As TreeNode
    Private RMIP_Center As TreeNode
    Private RMIP_Bottom As TreeNode
    Private Sub TVInitialize()
        Me.TV.Nodes.Clear()
        ' Markers are built first at indexes 0, 1 and 2, so later items are inserted between them.
        For I As Integer = 0 To RootPositionText.Length - 1
            Dim NewNode As TreeNode = Me.TV.Nodes.Add(RootPositionText(I))
            'Tag lưu vị trí dòng
            NewNode.Tag = CType(I, Level)
            NewNode.ForeColor = Color.Gray
        Next
        Me.RMIP_Top = Me.TV.Nodes(0)
        Me.RMIP_Center = Me.TV.Nodes(1)
        Me.RMIP_Bottom = Me.TV.Nodes(2)
        Dim Child() As ShellMenuItem
        ' In root mode the flags are cleared, and a key with no subkeys (nothing saved yet) falls
        ' back to the default items; custom mode always loads what is saved.
        If Me.IsRootMenu Then
            For I As Integer = 0 To RootMenuItems.Length - 1
                RootMenuItems(I) = False
            Next
            If RegCurrentMenu.SubKeyCount = 0 Then
                Child = ContextMenuExtension.GetDefaultItems()
            Else
                Child = ShellMenuItem.LoadFromRegistry(RegCurrentMenu, True, True)
            End If
        Else
            Child = ShellMenuItem.LoadFromRegistry(RegCurrentMenu, True, True)
        End If
        For Each Item As ShellMenuItem In Child
            Me.AddRootToTV(Me.CreateTNode(Item))
        Next
    End Sub
    Private Sub AddRootToTV(ByVal NewTNode As TreeNode)
        ' With markers at 0, 1 and 2, a Low item is inserted at index 1, pushing the center marker
        ' to 2 and the bottom one to 3. Medium goes just before the bottom marker and High at the
        ' end; a RootPosition outside these three leaves the node unadded.
        Select Case DirectCast(NewTNode.Tag, ShellMenuItem).RootPosition
            Case Level.Low
                Me.TV.Nodes.Insert(Me.RMIP_Center.Index, NewTNode)
            Case Level.Medium
                Me.TV.Nodes.Insert(Me.RMIP_Bottom.Index, NewTNode)
            Case Level.High
                Me.TV.Nodes.Add(NewTNode)
        End Select
    End Sub
    ''' <summary>
    ''' Tạo sẵn node (chưa thêm vào TreeView)
    ''' </summary>
    Private Function CreateTNode(ByVal MenuItem As ShellMenuItem) As TreeNode
        Dim NewTNode As New TreeNode(MenuItem.Text)
        NewTNode.ToolTipText = MenuItem.Description
        MenuItem.LoadIcon(True)
        If MenuItem.Icon IsNot Nothing Then
            ' IL is keyed by IconKey, so items sharing an icon add it only once.
            If Not Me.IL.Images.ContainsKey(MenuItem.IconKey) Then
                Me.IL.Images.Add(MenuItem.IconKey, MenuItem.Icon)
            End If
            NewTNode.ImageKey = MenuItem.IconKey
            NewTNode.SelectedImageKey = MenuItem.IconKey
        End If
        ' Root mode shows the item's enabled state, custom mode its Checked flag.
        NewTNode.Checked = If(Me.IsRootMenu, MenuItem.IsEnabled(), MenuItem.Checked)
        ' Because the method recurses into SubItems, built-ins nested at any depth are flagged as
        ' present too.
        If Me.IsRootMenu And MenuItem.MenuId < 41 Then
            Me.RootMenuItems(MenuItem.MenuId) = True
        End If
        For Each ChildCustomMenuItem As ShellMenuItem In MenuItem.SubItems
            NewTNode.Nodes.Add(Me.CreateTNode(ChildCustomMenuItem))
        Next
        ' Tag is set after the children are built; every node returned here carries its
        ' ShellMenuItem.
        NewTNode.Tag = MenuItem
        Return NewTNode
    End Function
    ''' <summary>
    ''' Only nodes whose tag is a Custom item with RegistryData are editable; markers (Level tags)
    ''' and built-in items return False.
    ''' </summary>
    Private Shared Function IsCustomMenuItem(ByVal Target As TreeNode) As Boolean
        Dim Tag As Object = Target.Tag
        If Tag Is Nothing OrElse Not TypeOf Tag Is ShellMenuItem _
            OrElse DirectCast(Tag, ShellMenuItem).MenuId <> BelvaNia.MenuID.Custom _
            OrElse DirectCast(Tag, ShellMenuItem).RegistryData Is Nothing Then
            Return False
        End If
        Return True
    End Function
    Private Sub TSMIAddChild_Click() Handles TSMIAddChild.Click
        ' No selection appends a top-level node; a selected marker gets the new node right after
        ' it, in that marker's section; any other node gets a child. The label is the size of the
        ' collection joined, e.g. 5 when TV holds three markers and two items.
        If Me.TV.SelectedNode Is Nothing Then
            'Thêm gốc
            Me.AddToChildNodes(Me.TV.Nodes)
        ElseIf TypeOf Me.TV.SelectedNode.Tag Is Level Then
            'Thêm vào đích cần thêm tiếp theo của dòng gốc
            Me.TV.Nodes.Insert(Me.TV.SelectedNode.Index + 1, Me.CreateNewTNode(Me.TV.Nodes.Count))
        Else
            'Thêm con
            Me.AddToChildNodes(Me.TV.SelectedNode.Nodes)
        End If
    End Sub
    Private Sub TSMIAddRoot_Click() Handles TSMIAddRoot.Click
        ' A top-level or missing selection adds at the top level; otherwise the new node becomes a
        ' sibling of the selection.
        If Me.TV.SelectedNode Is Nothing OrElse Me.TV.SelectedNode.Parent Is Nothing Then
            'Thêm vào gốc
            Me.AddToChildNodes(Me.TV.Nodes)
        Else
            'Thêm vào gốc của cây hiện tại
            Me.AddToChildNodes(Me.TV.SelectedNode.Parent.Nodes)
        End If
    End Sub
    Private Sub TSMIAddTemplate_Click() Handles TSMIAddTemplate.Click
        'Menu mẫu
        Dim ProgramFiles As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
        ' Group nodes get an empty target, which AddItemNodes maps to Phase.Idle. All nodes are
        ' appended at the end of TV, so Apply gives them the section that end falls in, which is
        ' High when it lies past the bottom marker.
        Dim Node As TreeNode = AddItemNodes(Me.TV.Nodes, "Open With", "Open With", String.Empty, String.Empty)
        Node.Checked = True
        AddItemNodes(Node.Nodes, "Notepad", "Open file with Notepad", "Notepad.exe", "%1")
        AddItemNodes(Node.Nodes, "WMP", "Open with Windows Media Player", ProgramFiles & "\Windows Media Player\wmplayer.exe", "%1")
        AddItemNodes(Node.Nodes, "Register Server", "Register DLL , OCX , AX file into COM server", "Regsvr32.exe", "%1")
        AddItemNodes(Node.Nodes, "Unregister Server", "Unregister DLL , OCX , AX file from COM server", "Regsvr32.exe", "/u %1")

        Node = AddItemNodes(Me.TV.Nodes, "Shutdown", "Shutdown options", String.Empty, String.Empty)
        Node.Checked = True
        AddItemNodes(Node.Nodes, "Log Off", "Log Off", "shutdown.exe", "-l")
        AddItemNodes(Node.Nodes, "Turn Off", "Turn Off", "shutdown.exe", "-s")
        AddItemNodes(Node.Nodes, "Restart", "Restart", "shutdown.exe", "-r")
        AddItemNodes(Node.Nodes, "Force turn off", "Force turn off", "shutdown.exe", "-s -f")
        AddItemNodes(Node.Nodes, "Force restart", "Force restart", "shutdown.exe", "-r -f")

        ' Favorite is built directly, with Phase.Paused and the Favorites folder as target,
        ' instead of through AddItemNodes.
        Node = Me.TV.Nodes.Add("Favorite")
        Node.Checked = True
        Node.Tag = New ShellMenuItem(BelvaNia.MenuID.Custom, "Favorite", 0, ShellFlags.Everything) With {.RegistryData = New ShortcutSettings(Phase.Paused, Environment.GetFolderPath(Environment.SpecialFolder.Favorites), "", "", Global.Shell.Anchor.Bottom, Global.Shell.Phase.Pause), .Description = "Favorite"}
    End Sub
    Private Sub TSMICopyFromSimple_Click() Handles TSMICopyFromSimple.Click
        ' Reads the subkey used by custom mode and merges its items into this tree by their saved
        ' RootPosition. OpenSubKey returns Nothing when that key doesn't exist, and then nothing
        ' is added.
        Dim RootMenuRegSubKey As RegistryKey = HandlerKeys.ContextMenuHandlerKey.OpenSubKey("CustomMenu")
        If RootMenuRegSubKey IsNot Nothing Then
            Dim List() As ShellMenuItem = ShellMenuItem.LoadFromRegistry(RootMenuRegSubKey, True, True)
            For Each OneItem As ShellMenuItem In List
                Me.AddRootToTV(Me.CreateTNode(OneItem))
            Next
        End If
    End Sub
    Private Sub AddToChildNodes(ByVal Nodes As TreeNodeCollection)
        Nodes.Add(Me.CreateNewTNode(Nodes.Count))
    End Sub
    Private Function CreateNewTNode(ByVal Index As Integer) As TreeNode
        ' The number passed in becomes the label, and the target type comes from the current
        ' CbBType selection.
        Dim NewTNode As New TreeNode(CStr(Index))
        NewTNode.Tag = New ShellMenuItem(BelvaNia.MenuID.Custom, NewTNode.Text, 0, ShellFlags.Everything) With {.RegistryData = New ShortcutSettings(CType(Me.CbBType.SelectedIndex, Phase), "", "", "", Global.Shell.Anchor.Bottom, Global.Shell.Phase.Pause)}
        Return NewTNode
    End Function
    ''' <summary>
    ''' Nhanh tạo mục mẫu , dạng này dùng cho các menu không thay đổi được hệ thống , chỉ thêm vào trực tiếp các menu làm việc hay của cá nhân
    ''' </summary>
    ''' <param name="Nodes">Nhóm nút</param>
    ''' <param name="Text">Tên</param>
    ''' <param name="Description">Miêu tả</param>
    ''' <param name="Target">Đích</param>
    ''' <param name="Param">Tham số</param>
    Private Shared Function AddItemNodes(ByVal Nodes As TreeNodeCollection, ByVal Text As String, ByVal Description As String, ByVal Target As String, ByVal Param As String) As TreeNode
        ' An empty Target gives Phase.Idle and any other gives Phase.Running; every node made here
        ' starts checked.
        Dim RSResult As TreeNode = Nodes.Add(Text)
        RSResult.Tag = New ShellMenuItem(BelvaNia.MenuID.Custom, Text, 0, ShellFlags.Everything) With {.RegistryData = New ShortcutSettings(If(Target.Length = 0, Phase.Idle, Phase.Running), Target, Param, "", Global.Shell.Anchor.Bottom, Global.Shell.Phase.Pause), .Description = Description}
        RSResult.Checked = True
        Return RSResult
    End Function
    Private Sub TSBDelete_Click() Handles TSBDelete.Click
        If Me.TV.SelectedNode IsNot Nothing Then
            ' Removing a node drops its subtree too; the registry only changes when Apply rewrites
            ' it.
            Me.TV.SelectedNode.Remove()
        End If
    End Sub
    Private Sub TSBUp_Click() Handles TSBUp.Click
        ListItemMover.MoveSelectedNode(Me.TV, MoveDirection.Up)
    End Sub
    Private Sub TSBDown_Click() Handles TSBDown.Click
        ListItemMover.MoveSelectedNode(Me.TV, MoveDirection.Down)
    End Sub
    Private Sub TSBLeft_Click() Handles TSBLeft.Click
        ListItemMover.MoveSelectedNode(Me.TV, MoveDirection.Left)
    End Sub
    Private Sub TSBRight_Click() Handles TSBRight.Click
        ListItemMover.MoveSelectedNode(Me.TV, MoveDirection.Right)
    End Sub
    Private Sub TV_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        ' Switching selection first commits the fields to the node that was being edited, so edits
        ' are kept without pressing Apply.
        If Me.ChangeSelectForgot IsNot Nothing Then
            Me.Apply_Child()
        End If
        Me.TBName.Clear()
        Me.TBDescription.Clear()
        Me.TBTarget.Clear()
        Me.TBStartIn.Clear()
        ' Only custom nodes fill the fields and enable Apply. For other nodes ChangeSelectForgot
        ' is cleared, so the next selection change writes nothing.
        If IsCustomMenuItem(e.Node) Then
            Me.ChangeSelectForgot = e.Node
            Me.TSBApply.Enabled = True
            Dim Item As ShellMenuItem = e.Node.Tag
            Me.TBName.Text = Item.Text
            Me.TBDescription.Text = Item.Description
            Dim ItemInfo As ShortcutSettings = Item.RegistryData
            Me.CbBType.SelectedIndex = ItemInfo.TargetType
            Me.TBTarget.Text = ItemInfo.Target
            Me.TBParam.Text = ItemInfo.Arguments
            Me.TBStartIn.Text = ItemInfo.StartDirectory
            Me.CbBWindowStyle.SelectedIndex = ItemInfo.WindowStyle
            Me.CbBPriority.SelectedIndex = ItemInfo.Priority
            ItemInfo = Nothing
            Item = Nothing
        Else
            Me.ChangeSelectForgot = Nothing
            Me.TSBApply.Enabled = False
        End If
    End Sub
    Private Sub ButWizard_Click() Handles ButWizard.Click
        Select Case Me.CbBType.SelectedIndex
            ' CbBType index 0, 3 or 4 picks a folder, 1 a file and 2 a program, the same mapping
            ' as in ButTarget_Click. The wizard also fills the name and description from the
            ' chosen path.
            Case 0, 3, 4
                'folder
                If Me.FolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim UsrSelected As String = Me.FolderBrowser.SelectedPath
                    Me.TBTarget.Text = UsrSelected
                    Me.TBName.Text = Path.GetFileName(UsrSelected)
                    Me.TBDescription.Text = UsrSelected
                End If
            Case 1
                'file
                Me.OpenDialog.Filter = ""
                If Me.OpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim UsrSelected As String = Me.OpenDialog.FileName
                    Me.TBTarget.Text = UsrSelected
                    Me.TBName.Text = Path.GetFileName(UsrSelected)
                    Me.TBDescription.Text = UsrSelected
                End If
            Case 2
                'program
                Me.OpenDialog.Filter = "*.exe|*.exe|*|*"
                If Me.OpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim UsrSelected As String = Me.OpenDialog.FileName
                    Me.TBTarget.Text = UsrSelected
                    ' The name comes from the program's FileDescription version field, and "%1" is
                    ' put as the argument.
                    Dim FVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(UsrSelected)
                    Me.TBName.Text = FVersionInfo.FileDescription
                    Me.TBDescription.Text = UsrSelected
                    Me.TBParam.Text = "%1"
                End If
        End Select
    End Sub
    Private Sub ButTarget_Click() Handles ButTarget.Click
        Select Case Me.CbBType.SelectedIndex
            Case 0, 3, 4
                'folder
                If Me.FolderBrowser.ShowDialog = DialogResult.OK Then
                    Me.TBTarget.Text = FolderBrowser.SelectedPath
                End If
            Case 1
                'file
                Me.OpenDialog.Filter = ""
                If Me.OpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Me.TBTarget.Text = Me.OpenDialog.FileName
                End If
            Case 2
                'program
                Me.OpenDialog.Filter = "*.exe|*.exe|*|*"
                If Me.OpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Program paths are wrapped in double quotes here, which ButWizard_Click
                    ' doesn't do.
                    Me.TBTarget.Text = """" & Me.OpenDialog.FileName & """"
                End If
        End Select
    End Sub
    Private Sub ButStartIn_Click() Handles ButStartIn.Click
        If Me.FolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.TBStartIn.Text = Me.FolderBrowser.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' The custom node whose settings are shown in the fields; Nothing when the selection isn't
    ''' custom.
    ''' </summary>
    Private ChangeSelectForgot As TreeNode
    ''' <summary>
    ''' Copies the fields into the item in ChangeSelectForgot.Tag and its RegistryData, casting
    ''' combo indexes straight to enum values. An empty name falls back to the node's current text,
    ''' so the node never gets an empty label.
    ''' </summary>
    Private Sub Apply_Child()
        If Me.TBName.TextLength = 0 Then
            Me.TBName.Text = Me.ChangeSelectForgot.Text
        End If
        Dim Item As ShellMenuItem = Me.ChangeSelectForgot.Tag
        Item.Text = Me.TBName.Text
        Item.Description = Me.TBDescription.Text
        Dim ItemInfo As ShortcutSettings = Item.RegistryData
        ItemInfo.TargetType = CType(Me.CbBType.SelectedIndex, Phase)
        ItemInfo.Target = Me.TBTarget.Text
        ItemInfo.Arguments = Me.TBParam.Text
        ItemInfo.StartDirectory = Me.TBStartIn.Text
        ItemInfo.WindowStyle = CType(Me.CbBWindowStyle.SelectedIndex, Anchor)
        ItemInfo.Priority = CType(Me.CbBPriority.SelectedIndex, Global.Shell.Phase)
        ItemInfo = Nothing
        Item = Nothing
        Me.ChangeSelectForgot.Text = Me.TBName.Text
    End Sub
    Private Sub TV_DragOver(ByVal sender As Object, ByVal e As NodeDragEventArgs) Handles DragDropHelper.DragOver
        ' Hovering over a marker node refuses the drop.
        If e.HoverNode IsNot Nothing AndAlso TypeOf (e.HoverNode.Tag) Is Level Then
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' With no hover node and no position, a drop lands after the top marker, in the top section.
    ''' On a marker, Inside, or Before the top (Level.Low) one, becomes After, so items never nest
    ''' under a marker or sit above the first one.
    ''' </summary>
    Private Sub TV_DropToSamePosition(ByVal sender As Object, ByVal e As NodeDragOverEventArgs) Handles DragDropHelper.Dropped
        If e.HoverNode Is Nothing Then
            If e.DragDropAdaptor = DropPosition.None Then
                e.HoverNode = Me.RMIP_Top
                e.DragDropAdaptor = DropPosition.After
            End If
        Else
            If TypeOf (e.HoverNode.Tag) Is Level Then
                If e.DragDropAdaptor = DropPosition.Inside OrElse _
                    (DirectCast(e.HoverNode.Tag, Level) = Level.Low AndAlso e.DragDropAdaptor = DropPosition.Before) Then
                    e.DragDropAdaptor = DropPosition.After
                End If
            End If
        End If
        ' A node dragged in from TV2 arrives checked, so a built-in moved into TV starts enabled.
        If e.NodeDragging.TreeView Is Me.TV2 Then
            e.NodeDragging.Checked = True
        End If
    End Sub
    Private Sub TSBApply_Click() Handles TSBApply.Click
        If Me.ChangeSelectForgot IsNot Nothing Then
            Me.Apply_Child()
        End If
        ' All saved subkeys are dropped and rewritten from the tree. Index counts only ShellMenuItem
        ' nodes, so separators leave no gaps and the seventh item is written as "06".
        RegistryHelper.DeleteSubKeys(Me.RegCurrentMenu)
        Dim Index As Integer
        For Each Node As TreeNode In Me.TV.Nodes
            If TypeOf Node.Tag Is ShellMenuItem Then
                Dim Key As RegistryKey = Me.RegCurrentMenu.CreateSubKey(Index.ToString.PadLeft(2, "0"c))
                NodeSave(Node, Key)
                ' The section comes from the node's place relative to the markers. For Top, A,
                ' Center, B, Bottom, C: A has index 1 < 2, so Low; B has 3 < 4, so Medium; C is
                ' High; the keys are 00, 01, 02.
                Dim Pos As Integer = Node.Index
                Dim PosT As Level
                If Pos < Me.RMIP_Center.Index Then
                    PosT = Level.Low
                ElseIf Pos < Me.RMIP_Bottom.Index Then
                    PosT = Level.Medium
                Else
                    PosT = Level.High
                End If
                Key.SetValue("RootMenuItemPosition", CInt(PosT))
                Index += 1
            End If
        Next
        ' Reloads TV from what was just written; TV2 is not rebuilt here.
        Me.TVInitialize()
        ContextMenuExtension.MarkCacheForUpdate()
    End Sub
    ''' <summary>
    ''' Saves one item and, recursively, its children into subkeys named by index among siblings,
    ''' e.g. the third child into "02". The check box becomes the item's enabled state.
    ''' </summary>
    Private Shared Sub NodeSave(ByVal ParentNode As TreeNode, ByVal RegKey As RegistryKey)
        Dim Item As ShellMenuItem = ParentNode.Tag
        Item.SetEnabled(ParentNode.Checked)
        Item.SaveToRegistry(RegKey)
        For Each Node As TreeNode In ParentNode.Nodes
            NodeSave(Node, RegKey.CreateSubKey(Node.Index.ToString.PadLeft(2, "0"c)))
        Next
    End Sub
    Private Sub TSBCancel_Click() Handles TSBCancel.Click
        ' Cancel discards unsaved edits by rereading the key. Root mode also rebuilds TV2, since
        ' drags between the trees change which built-ins it should list.
        If Me.IsRootMenu Then
            Me.ReloadMenu()
        Else
            Me.TVInitialize()
        End If
    End Sub
    Private Sub TSBDefault_Click() Handles TSBDefault.Click
        If MessageBox.Show("Restore the default menu items?", Me.FindForm.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
            ' Emptying the key makes root mode load the default items on reload.
            RegistryHelper.DeleteSubKeys(Me.RegCurrentMenu)
            If Me.IsRootMenu Then
                Me.ReloadMenu()
            Else
                Me.TVInitialize()
            End If
        End If
    End Sub
    Private Sub TV_DrawNode(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawTreeNodeEventArgs) Handles TV.DrawNode
        If TypeOf (e.Node.Tag) Is Level Then
            ' Markers are drawn as centered text with a line on each side at mid height. With
            ' width 200 and text width 60, CX is 70: one line runs from the left edge to 70, the
            ' text covers 70 to 130, and the other line runs from 130 to the right edge.
            Dim TotalPartWidth As Integer = CInt(e.Graphics.MeasureString(e.Node.Text, Me.TV.Font).Width)
            Dim CX As Integer = (e.Bounds.Width - TotalPartWidth) \ 2
            Dim CY As Integer = (e.Bounds.Bottom + e.Bounds.Y) \ 2
            e.Graphics.DrawLine(Pens.RoyalBlue, e.Bounds.X, CY, CX, CY)
            e.Graphics.DrawLine(Pens.RoyalBlue, CX + TotalPartWidth, CY, e.Bounds.Right, CY)
            e.Graphics.DrawString(e.Node.Text, Me.TV.Font, Brushes.RoyalBlue, CX, e.Bounds.Y)
        Else
            ' Item nodes use the default drawing.
            e.DrawDefault = True
        End If
    End Sub
    Private Sub TSBAdvanced_CheckedChanged() Handles TSMIProperties.CheckedChanged
        Me.Panel1.Visible = Me.TSMIProperties.Checked
    End Sub
    Private Sub TSMIExpand_Click() Handles TSMIExpand.Click
        Me.TV.ExpandAll()
    End Sub
    Private Sub TSMICollapse_Click() Handles TSMICollapse.Click
        Me.TV.CollapseAll()
    End Sub
    Private Sub TVFInitialize()
        Me.TV2.Nodes.Clear()
        If Me.IsRootMenu Then
            ' Root mode lists only built-ins not flagged in RootMenuItems; custom mode lists them
            ' all.
            For Each Item As ShellMenuItem In ContextMenuExtension.GetDefaultItems()
                If Not Me.RootMenuItems(Item.MenuId) Then
                    Me.TV2.Nodes.Add(Me.CreateTNode(Item))
                End If
            Next
        Else
            For Each Item As ShellMenuItem In ContextMenuExtension.GetDefaultItems()
                Me.TV2.Nodes.Add(Me.CreateTNode(Item))
            Next
        End If
        Me.TV2.ExpandAll()
    End Sub
    Private Sub TVFTagUpdate(ByVal Node As TreeNode)
        ' Resets a built-in node's text from GetItemText. Recursion continues only through nodes
        ' whose item has MenuId below 41, so markers and other nodes stop it.
        If TypeOf Node.Tag Is ShellMenuItem AndAlso DirectCast(Node.Tag, ShellMenuItem).MenuId < 41 Then
            Node.Text = ContextMenuExtension.GetItemText(DirectCast(Node.Tag, ShellMenuItem).MenuId)
            Dim Child As TreeNode
            For Each Child In Node.Nodes
                Me.TVFTagUpdate(Child)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Thay đổi trạng thái checked của nút tương ứng với trạng thái trong database , sau khi thay đổi thì cập nhật vào hệ thống chạy .
    ''' </summary>
    Private Sub TV2_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' Check changes update the item's Checked flag at once. The cache is marked for update
        ' unless AdvancedCustomization under the handler key reads True, with False as the
        ' fallback.
        If Not Me.Initializing Then
            DirectCast(e.Node.Tag, ShellMenuItem).Checked = e.Node.Checked
            If Not RegistryHelper.GetValue(Of Boolean)(HandlerKeys.ContextMenuHandlerKey, "AdvancedCustomization", False) Then
                ContextMenuExtension.MarkCacheForUpdate()
            End If
        End If
    End Sub
    Private Sub TV2_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only left-button drags start; the node itself is the drag data, which TV2_DragEnter
            ' checks.
            Me.TV2.DoDragDrop(e.Item, DragDropEffects.Move)
        End If
    End Sub
    Private Sub TV2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(GetType(TreeNode)) Then
            Dim Node As TreeNode = e.Data.GetData(GetType(TreeNode))
            ' Accepts only item nodes coming from TV, not markers or nodes of TV2.
            If Node.TreeView Is Me.TV AndAlso TypeOf Node.Tag Is ShellMenuItem Then
                e.Effect = DragDropEffects.Move
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub TV2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        'Remove node from Source TreeView
        'Add node to Destination TreeView
        Dim NewNote As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)

        ' Removing from TV before adding to TV2 moves the node, so the next Apply no longer saves
        ' it.
        NewNote.Remove()
        Me.TV2.Nodes.Add(NewNote)
    End Sub
#End Region

    ''' <summary>
    ''' Visitor call that refreshes displayed texts: the built-in node labels in both trees and the
    ''' three marker labels.
    ''' </summary>
    Private Sub Labelize(ByVal NewLabel As ConfigNode) Implements IMenuVisitor.Visit
        Dim CheckedNode As TreeNode
        Dim Checked As Boolean = False
        ContextMenuExtension.LoadMenuState(Checked)
        For Each CheckedNode In Me.TV.Nodes
            Me.TVFTagUpdate(CheckedNode)
        Next
        For Each CheckedNode In Me.TV2.Nodes
            Me.TVFTagUpdate(CheckedNode)
        Next
        ' Markers exist only after TVInitialize has run, so they are checked before renaming.
        If Me.RMIP_Top IsNot Nothing Then
            Me.RMIP_Top.Text = RootPositionText(0)
            Me.RMIP_Center.Text = RootPositionText(1)
            Me.RMIP_Bottom.Text = RootPositionText(2)
        End If
    End Sub
    Private Sub PrepareLabels(ByVal NewLabel As ConfigNode) Implements IMenuVisitor.Leave
    End Sub
    ''' <summary>
    ''' Name under which this editor's texts are keyed; it is also the prefix of the key used for
    ''' RootPositionText.
    ''' </summary>
    Private Function LocalizationKey() As String Implements IMenuVisitor.GetName
        Return "ShellExtension.MenuEditor"
    End Function
End Class
