''' <summary>
''' Orders tree nodes by their text, ignoring case.
''' </summary>
Friend NotInheritable Class TreeNodeComparer
    Implements IComparer(Of TreeNode)

    Public Shared ReadOnly Instance As New TreeNodeComparer

    Public Function Compare(ByVal x As TreeNode, ByVal y As TreeNode) As Integer Implements IComparer(Of TreeNode).Compare
        Return String.Compare(x.Text, y.Text, StringComparison.CurrentCultureIgnoreCase)
    End Function
End Class
