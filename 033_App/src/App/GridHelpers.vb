Namespace App
Friend NotInheritable Class GridHelpers
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Moves a row to another index (as List.RemoveAt and Insert do); a selected row stays the
    ''' current one.
    ''' </summary>
    Public Shared Sub MoveRow(ByVal grid As DataGridView, ByVal oldIndex As Integer, ByVal newIndex As Integer)
        Dim row As DataGridViewRow = grid.Rows(oldIndex)
        Dim selected As Boolean = row.Selected
        grid.Rows.RemoveAt(oldIndex)
        grid.Rows.Insert(newIndex, row)
        If selected Then grid.CurrentCell = row.Cells(0)
    End Sub

    Public Shared Sub ShowWarning(ByVal text As String)
        MessageBox.Show(text, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub
End Class
End Namespace
