Namespace c
    ''' <summary>
    ''' Moves items of a list one place up or down.
    ''' </summary>
    Public NotInheritable Class ListItemMover
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Swaps the first selected item with the one above or below it; at either end nothing
        ''' moves. The item stays selected.
        ''' </summary>
        Public Shared Sub MoveFirstSelectedItemUpOrDownInAListView(ByVal listView As ListView, ByVal direction As MoveDirection)
            If listView.SelectedItems.Count = 0 Then Return
            Dim item As ListViewItem = listView.SelectedItems(0)
            Dim index As Integer = item.Index + If(direction = MoveDirection.Up, -1, 1)
            If index < 0 OrElse index >= listView.Items.Count Then Return
            listView.Items.Remove(item)
            listView.Items.Insert(index, item)
        End Sub

        ''' <summary>
        ''' Moves the selected node of a tree: Up and Down among its siblings, Left out to follow
        ''' its parent, Right into the sibling above as its last child. Where it cannot go nothing
        ''' moves; the node stays selected.
        ''' </summary>
        Public Shared Sub MoveSelectedNode(ByVal tree As TreeView, ByVal direction As MoveDirection)
            Dim node As TreeNode = tree.SelectedNode
            If node Is Nothing Then Return
            Dim siblings As TreeNodeCollection = If(node.Parent Is Nothing, tree.Nodes, node.Parent.Nodes)
            Dim index As Integer = node.Index
            Select Case direction
                Case MoveDirection.Up, MoveDirection.Down
                    index += If(direction = MoveDirection.Up, -1, 1)
                    If index < 0 OrElse index >= siblings.Count Then Return
                    node.Remove()
                    siblings.Insert(index, node)
                Case MoveDirection.Left
                    If node.Parent Is Nothing Then Return
                    Dim parent As TreeNode = node.Parent
                    Dim outer As TreeNodeCollection = If(parent.Parent Is Nothing, tree.Nodes, parent.Parent.Nodes)
                    node.Remove()
                    outer.Insert(parent.Index + 1, node)
                Case MoveDirection.Right
                    If index = 0 Then Return
                    Dim above As TreeNode = siblings(index - 1)
                    node.Remove()
                    above.Nodes.Add(node)
                    above.Expand()
            End Select
            tree.SelectedNode = node
        End Sub
    End Class
End Namespace
