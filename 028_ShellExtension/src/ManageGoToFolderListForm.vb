''' <summary>
''' Edits a nested list of folder shortcuts stored as registry subkeys under the context-menu
''' handler key, in the subkey named by BelvaNia.MenuID.GoTo. Loading walks that subkey recursively
''' and turns each key into a TreeNode whose Tag is a NodeData holding Text, Path and Description.
''' The path and description edit boxes always show the selected node's NodeData through
''' currentData, and SaveCurrentNode copies the boxes back before the selection changes and before
''' saving. Saving passes the GoTo key to RegistryHelper.DeleteSubKeys, then rewrites the whole tree
''' with zero-padded index names so registry order follows node order.
''' </summary>
Friend NotInheritable Class ManageGoToFolderListForm
    Implements IMenuVisitor

    Private currentData As NodeData
    Private WithEvents TreeBinder As TreeBinder

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

        Me.T.LoadTexts() : Me.T.ApplyTexts()

        Call Me.LoadFolderList()

        Call FormRegistry.RegisterVisitor(Me) : Call FormRegistry.FormProcessing(Me)

        Me.TV.ContextMenuStrip = New ContextMenuFactory().InitMenu(Me.TS)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        ' Created before MyBase.OnLoad, which raises Load, so the binder already exists when any
        ' Load handler runs.
        Me.TreeBinder = New TreeBinder(Me.TV)

        MyBase.OnLoad(e)
    End Sub

    Private Sub LoadFolderList()
        Me.TV.Nodes.Clear() : Me.UIL.Images.Clear()

        ' The Personal folder icon goes into UIL first, before any folder icons; a failure is
        ' ignored so the list still loads without it.
        Try : Me.UIL.Images.Add(New ShellFileInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal)).Icon(True)) : Catch : End Try

        ' OpenSubKey returns Nothing when the GoTo key has never been written, which leaves the
        ' list empty rather than failing.
        Dim o As Microsoft.Win32.RegistryKey = HandlerKeys.ContextMenuHandlerKey.OpenSubKey(BelvaNia.MenuID.GoTo.ToString())

        If o IsNot Nothing Then
            For Each sk As String In o.GetSubKeyNames()
                Me.TV.Nodes.Add(Me.CreateNode(o.OpenSubKey(sk)))
            Next
        End If

        Me.TV.ExpandAll()
    End Sub

    Private Function CreateNode(key As Microsoft.Win32.RegistryKey) As TreeNode
        ' Missing values default to empty strings, so a category key with no Path gives "", and
        ' Directory.Exists("") is False, so it gets no folder icon.
        Dim ti As New NodeData(RegistryHelper.GetValue(Of String)(key, "Text", String.Empty), RegistryHelper.GetValue(Of String)(key, "Path", String.Empty), RegistryHelper.GetValue(Of String)(key, "Description", String.Empty))

        Dim tn As New TreeNode(ti.Text) With {.Tag = ti}

        ' The icon is stored under the path as its key; if adding it fails, the error is swallowed
        ' and the node simply has no image key.
        If IO.Directory.Exists(ti.Path) Then
            Dim folderIcon As Icon = New ShellFileInfo(ti.Path).Icon(True)

            If folderIcon IsNot Nothing Then
                Try
                    Me.UIL.Images.Add(ti.Path, folderIcon)

                    tn.ImageKey = ti.Path : tn.SelectedImageKey = ti.Path

                Catch : End Try
            End If
        End If

        ' A key with no subkeys is treated as a folder and shows its path as the tooltip.
        ' Otherwise it is a category that shows its description and is filled recursively, so a
        ' key with subkeys 00 and 01 becomes a node with two children.
        If key.SubKeyCount = 0 Then
            tn.ToolTipText = ti.Path
        Else
            tn.ToolTipText = ti.Description

            For Each sk As String In key.GetSubKeyNames()
                tn.Nodes.Add(Me.CreateNode(key.OpenSubKey(sk)))
            Next
        End If

        Return tn
    End Function

    Private Sub TSBRefresh_Click(sender As Object, e As EventArgs) Handles TSBRefresh.Click
        Call Me.LoadFolderList()
    End Sub

    Private Sub TSSBAddFolder_ButtonClick(sender As Object, e As EventArgs) Handles TSSBAddFolder.ButtonClick
        If Me.FBD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The new folder goes under the selected node, or at the root when nothing is
            ' selected.
            Call AddFolder(Me.FBD.SelectedPath, If(Me.TV.SelectedNode Is Nothing, Me.TV.Nodes, Me.TV.SelectedNode.Nodes))
        End If
    End Sub

    Private Sub TSMIAddFolderRoot_Click(sender As Object, e As EventArgs) Handles TSMIAddFolderRoot.Click
        If Me.FBD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AddFolder(Me.FBD.SelectedPath, Me.TV.Nodes)
        End If
    End Sub

    ''' <summary>
    ''' The display text comes from the shell title of the folder; Description stays Nothing, so
    ''' SaveNode writes no Description value for it.
    ''' </summary>
    Private Shared Sub AddFolder(folderPath As String, nodes As TreeNodeCollection)
        Dim sText As String = New ShellFileInfo(folderPath).Title

        Dim tn As TreeNode = nodes.Add(sText) : tn.ToolTipText = folderPath

        tn.Tag = New NodeData(sText, folderPath, Nothing)
    End Sub

    Private Sub TSSBAddCategory_ButtonClick(sender As Object, e As EventArgs) Handles TSSBAddCategory.ButtonClick
        If Me.TV.SelectedNode Is Nothing Then
            AddCategory(Me.TV.Nodes)
        Else
            AddCategory(Me.TV.SelectedNode.Nodes)
        End If
    End Sub
    Private Sub TSMIAddCategoryRoot_Click(sender As Object, e As EventArgs) Handles TSMIAddCategoryRoot.Click
        AddCategory(Me.TV.Nodes)
    End Sub
    Private Shared Sub AddCategory(nodes As TreeNodeCollection)
        ' A category has no path or description; BeginEdit lets the user rename it at once, and
        ' TV_AfterLabelEdit copies the new label into Text.
        Dim tn As TreeNode = nodes.Add("New category") : tn.Tag = New NodeData(tn.Text, Nothing, Nothing)

        tn.BeginEdit()
    End Sub

    Private Sub TSBDelete_Click(sender As Object, e As EventArgs) Handles TSBDelete.Click
        ' Remove drops the node together with all of its children.
        If Me.TV.SelectedNode IsNot Nothing Then Me.TV.SelectedNode.Remove()
    End Sub

    Private Sub TSBUp_Click(sender As Object, e As EventArgs) Handles TSBUp.Click
        Call ListItemMover.MoveSelectedNode(Me.TV, MoveDirection.Up)
    End Sub

    Private Sub TSBDown_Click(sender As Object, e As EventArgs) Handles TSBDown.Click
        Call ListItemMover.MoveSelectedNode(Me.TV, MoveDirection.Down)
    End Sub

    Private Sub TSBLeft_Click(sender As Object, e As EventArgs) Handles TSBLeft.Click
        Call ListItemMover.MoveSelectedNode(Me.TV, MoveDirection.Left)
    End Sub

    Private Sub TSBRight_Click(sender As Object, e As EventArgs) Handles TSBRight.Click
        Call ListItemMover.MoveSelectedNode(Me.TV, MoveDirection.Right)
    End Sub

    Private Sub KBSBrowsePath_Click(sender As Object, e As EventArgs) Handles KBSBrowsePath.Click
        If Me.FBD.ShowDialog() = Windows.Forms.DialogResult.OK Then Me.KTBPath.Text = Me.FBD.SelectedPath
    End Sub

    Private Sub TV_AfterLabelEdit(sender As Object, e As NodeLabelEditEventArgs) Handles TV.AfterLabelEdit
        ' Label is Nothing when the edit is cancelled or unchanged, and in that case the stored
        ' Text is kept.
        If e.Label IsNot Nothing Then DirectCast(e.Node.Tag, NodeData).Text = e.Label
    End Sub

    Private Sub TV_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV.AfterSelect
        ' Flushes the edit boxes into the previously selected NodeData first; otherwise any text
        ' typed for that node would be lost.
        Me.SaveCurrentNode()

        Me.currentData = DirectCast(Me.TV.SelectedNode.Tag, NodeData)

        With Me.currentData
            Me.KTBPath.Text = .Path : Me.KTBDesciption.Text = .Description
        End With
    End Sub

    ''' <summary>
    ''' currentData is the same NodeData object held in the node's Tag, so writing its fields
    ''' updates the tree directly.
    ''' </summary>
    Private Sub SaveCurrentNode()
        If Me.currentData IsNot Nothing Then
            With Me.currentData
                .Path = Me.KTBPath.Text : .Description = Me.KTBDesciption.Text
            End With
        End If
    End Sub

    Private Sub TSBOK_Click(sender As Object, e As EventArgs) Handles TSBOK.Click
        Me.SaveCurrentNode()

        Dim o As Microsoft.Win32.RegistryKey = HandlerKeys.ContextMenuHandlerKey.CreateSubKey(BelvaNia.MenuID.GoTo.ToString())

        ' Runs before the rewrite so that removed or reordered nodes do not leave old numbered
        ' subkeys behind.
        RegistryHelper.DeleteSubKeys(o)

        Dim i As Integer = 0

        For Each tn As TreeNode In TV.Nodes
            ' Subkey names are the sibling index padded to two digits, so text order matches
            ' numeric order for indexes 0 to 99, for example 2 becomes "02", which sorts before
            ' "10".
            SaveNode(tn, o.CreateSubKey(i.ToString().PadLeft(2, "0"c)))

            i += 1
        Next

        ContextMenuExtension.MarkCacheForUpdate()
    End Sub

    ''' <summary>
    ''' Fields that are Nothing are skipped, so a category key has no Path value and reads back as
    ''' an empty string on the next load. Children are written recursively under index-named
    ''' subkeys, using the same scheme as TSBOK_Click.
    ''' </summary>
    Private Shared Sub SaveNode(node As TreeNode, key As Microsoft.Win32.RegistryKey)
        With DirectCast(node.Tag, NodeData)
            If .Text IsNot Nothing Then key.SetValue("Text", .Text)
            If .Path IsNot Nothing Then key.SetValue("Path", .Path)
            If .Description IsNot Nothing Then key.SetValue("Description", .Description)
        End With

        Dim i As Integer = 0

        For Each tn As TreeNode In node.Nodes
            SaveNode(tn, key.CreateSubKey(i.ToString().PadLeft(2, "0"c)))

            i += 1
        Next
    End Sub

    Private Sub TSBRename_Click(sender As Object, e As EventArgs) Handles TSBRename.Click
        If Me.TV.SelectedNode IsNot Nothing Then Me.TV.SelectedNode.BeginEdit()
    End Sub

    Private Sub NotifyPendingChange(args As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    Private Sub NotifyChange(args As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Function GetSelectorId() As String Implements IMenuVisitor.GetName
        ' A fixed identifier returned for IMenuVisitor.GetName.
        Return "ShellExtension.ManageGoToForm"
    End Function

    ''' <summary>
    ''' A mutable record stored in each node's Tag and shared by reference with currentData. The
    ''' parameterless constructor leaves all three fields Nothing.
    ''' </summary>
    Private NotInheritable Class NodeData
        Public Text As String
        Public Path As String
        Public Description As String
        Public Sub New()

        End Sub
        Public Sub New(nodeText As String, nodePath As String, nodeDescription As String)
            Me.Text = nodeText
            Me.Path = nodePath
            Me.Description = nodeDescription
        End Sub
    End Class
End Class
