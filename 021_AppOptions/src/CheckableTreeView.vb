Imports Microsoft.Win32

Namespace Global.c.c
    ''' <summary>
    ''' The registry as a tree with check boxes: the hives at the top, each holding its key in Tag,
    ''' and the subkeys of a node read when it is first expanded. A node's FullPath is its key's
    ''' name, as "HKEY_CURRENT_USER\Software".
    ''' </summary>
    Friend Class CheckableTreeView
        Inherits TreeView

        ''' <summary>
        ''' Fills the tree with the hives.
        ''' </summary>
        Public Sub b()
            Nodes.Clear()
            For Each hive As RegistryKey In New RegistryKey() {Registry.ClassesRoot, Registry.CurrentUser, Registry.LocalMachine, Registry.Users, Registry.CurrentConfig}
                Nodes.Add(New TreeNode(hive.Name, New TreeNode() {New TreeNode()}) With {.Tag = hive})
            Next
        End Sub

        Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)
            If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Text.Length = 0 Then
                e.Node.Nodes.Clear()
                Dim key As RegistryKey = RegistryHelper.OpenKeyWithAccess(e.Node.FullPath, False)
                If key IsNot Nothing Then
                    For Each name As String In key.GetSubKeyNames()
                        e.Node.Nodes.Add(New TreeNode(name, New TreeNode() {New TreeNode()}))
                    Next
                End If
            End If
            MyBase.OnBeforeExpand(e)
        End Sub
    End Class
End Namespace
