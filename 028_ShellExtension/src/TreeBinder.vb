''' <summary>
''' Lets nodes be dragged within a tree, or into it from another tree, and dropped before, after
''' or into the node under the pointer. The events let the form refuse a place or change it.
''' </summary>
Friend Class TreeBinder
    Public Event DragOver(ByVal sender As Object, ByVal e As NodeDragEventArgs)
    Public Event Dropped(ByVal sender As Object, ByVal e As NodeDragOverEventArgs)

    Private ReadOnly tree As TreeView

    Public Sub New(ByVal tree As TreeView)
        Me.tree = tree
        tree.AllowDrop = True
        AddHandler tree.ItemDrag, Sub(sender As Object, e As ItemDragEventArgs) tree.DoDragDrop(e.Item, DragDropEffects.Move)
        AddHandler tree.DragOver, AddressOf OnDragOver
        AddHandler tree.DragDrop, AddressOf OnDragDrop
    End Sub

    Private Function HoverNode(ByVal e As DragEventArgs) As TreeNode
        Return tree.GetNodeAt(tree.PointToClient(New Point(e.X, e.Y)))
    End Function

    Private Sub OnDragOver(ByVal sender As Object, ByVal e As DragEventArgs)
        Dim node As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)
        Dim args As New NodeDragEventArgs(HoverNode(e)) With {.Effect = DragDropEffects.Move}
        If node Is Nothing OrElse IsWithin(args.HoverNode, node) Then args.Effect = DragDropEffects.None Else RaiseEvent DragOver(Me, args)
        e.Effect = args.Effect
    End Sub

    ''' <summary>
    ''' A node cannot go into itself or its own children.
    ''' </summary>
    Private Shared Function IsWithin(ByVal target As TreeNode, ByVal node As TreeNode) As Boolean
        Do While target IsNot Nothing
            If target Is node Then Return True
            target = target.Parent
        Loop
        Return False
    End Function

    Private Sub OnDragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        Dim node As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)
        Dim hover As TreeNode = HoverNode(e)
        If node Is Nothing OrElse IsWithin(hover, node) Then Return
        ' The upper quarter of a node drops before it, the lower quarter after it, the rest into it.
        Dim position As DropPosition = DropPosition.None
        If hover IsNot Nothing Then
            Dim y As Integer = tree.PointToClient(New Point(e.X, e.Y)).Y - hover.Bounds.Top
            position = If(y < hover.Bounds.Height \ 4, DropPosition.Before, If(y >= hover.Bounds.Height * 3 \ 4, DropPosition.After, DropPosition.Inside))
        End If
        Dim args As New NodeDragOverEventArgs(hover, position, node)
        RaiseEvent Dropped(Me, args)
        node.Remove()
        hover = args.HoverNode
        Select Case If(hover Is Nothing, DropPosition.None, args.DragDropAdaptor)
            Case DropPosition.None
                tree.Nodes.Add(node)
            Case DropPosition.Inside
                hover.Nodes.Add(node)
            Case Else
                Dim siblings As TreeNodeCollection = If(hover.Parent Is Nothing, tree.Nodes, hover.Parent.Nodes)
                siblings.Insert(hover.Index + If(args.DragDropAdaptor = DropPosition.After, 1, 0), node)
        End Select
        tree.SelectedNode = node
    End Sub
End Class

Friend Enum DropPosition
    None
    Before
    After
    Inside
End Enum

Friend Class NodeDragEventArgs
    Inherits EventArgs

    Public ReadOnly HoverNode As TreeNode
    Public Effect As DragDropEffects

    Public Sub New(ByVal hoverNode As TreeNode)
        Me.HoverNode = hoverNode
    End Sub
End Class

Friend Class NodeDragOverEventArgs
    Inherits EventArgs

    Public HoverNode As TreeNode
    Public DragDropAdaptor As DropPosition
    Public ReadOnly NodeDragging As TreeNode

    Public Sub New(ByVal hoverNode As TreeNode, ByVal position As DropPosition, ByVal node As TreeNode)
        Me.HoverNode = hoverNode
        DragDropAdaptor = position
        NodeDragging = node
    End Sub
End Class
