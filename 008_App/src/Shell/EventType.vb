' Event-argument types that hand tree nodes to handlers: one carries a node, a second node and a
' Kind value for a change, the other a node with a TreeView.
Namespace Shell
Public NotInheritable Class TreeNodeChangeEventArgs
    Inherits EventArgs

     Public OtherNode As TreeNode
     Public Action As Kind

     ''' <summary>
     ''' Arguments map in order to GetNode, OtherNode and Action; only GetNode is read-only
     ''' afterwards.
     ''' </summary>
     Sub New(ByVal node As TreeNode, ByVal e As TreeNode, ByVal typeNode As Kind)
         Me.GetNode = node
         Me.OtherNode = e
         Me.Action = typeNode
     End Sub


#Region " Properties "

     Public ReadOnly Property GetNode() As TreeNode
#End Region
     
End Class


Public NotInheritable Class TreeNodeViewEventArgs
    Inherits EventArgs

    Private ReadOnly _node As TreeNode
    Private ReadOnly _treeView As TreeView

    ''' <summary>
    ''' Both values are fixed here and exposed read-only.
    ''' </summary>
    Sub New(ByVal node As TreeNode, ByVal treeView As TreeView)
        _node = node
        _treeView = treeView
    End Sub

#Region " Properties "

    Public ReadOnly Property Node() As TreeNode
        Get
            Return _node
        End Get
    End Property

    Public ReadOnly Property View() As TreeView
        Get
            Return _treeView
        End Get
    End Property

#End Region

End Class
End Namespace
