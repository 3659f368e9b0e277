''' <summary>
''' The file list's small helpers.
''' </summary>
Friend NotInheritable Class UiHelper
    Public Enum ByteUnit
        B
        KB
    End Enum

    Private Sub New()
    End Sub

    Public Shared Sub ShowError(ByVal message As String)
        MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' The size in kilobytes, as "1,234.5 KB".
    ''' </summary>
    Public Shared Function FormatSize(ByVal length As Long) As String
        Return (length / 1024).ToString("#,##0.#") & " KB"
    End Function

    ''' <summary>
    ''' Removes the selected rows; unit names the unit of the rows' size column.
    ''' </summary>
    Public Shared Sub RemoveSelected(ByVal list As ListView, ByVal unit As ByteUnit)
        For Each item As ListViewItem In list.SelectedItems
            item.Remove()
        Next
    End Sub
End Class
