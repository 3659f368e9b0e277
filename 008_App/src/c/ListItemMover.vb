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
    End Class
End Namespace
