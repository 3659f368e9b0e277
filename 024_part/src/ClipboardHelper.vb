''' <summary>
''' Small helpers of the tools' lists and trees.
''' </summary>
Friend NotInheritable Class ClipboardHelper
    Private Sub New()
    End Sub

    Public Enum CheckMode
        All
        None
    End Enum

    Public Shared Sub CheckItems(ByVal listView As ListView, ByVal mode As CheckMode)
        For Each item As ListViewItem In listView.Items
            item.Checked = (mode = CheckMode.All)
        Next
    End Sub

    ''' <summary>
    ''' A run of the separator becomes one: "exe||dll" gives "exe|dll".
    ''' </summary>
    Public Shared Function CollapseRepeated(ByVal text As String, ByVal separator As Char) As String
        Dim twice As String = separator & separator
        Do While text.Contains(twice)
            text = text.Replace(twice, separator)
        Loop
        Return text
    End Function

    ''' <summary>
    ''' Every node of the tree, each parent before its children.
    ''' </summary>
    Public Shared Function GetAllNodes(ByVal tree As TreeView) As TreeNode()
        Dim nodes As New List(Of TreeNode)
        AddNodes(tree.Nodes, nodes)
        Return nodes.ToArray()
    End Function

    Private Shared Sub AddNodes(ByVal level As TreeNodeCollection, ByVal nodes As List(Of TreeNode))
        For Each node As TreeNode In level
            nodes.Add(node)
            AddNodes(node.Nodes, nodes)
        Next
    End Sub
End Class
