''' <summary>
''' The list, text and key-name helpers of the search form.
''' </summary>
Friend NotInheritable Class ControlHelper
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Whether a check of the item changes a list's counts: only an item that is in a list.
    ''' </summary>
    Public Shared Function CheckStateChanged(ByVal item As ListViewItem) As Boolean
        Return item.ListView IsNot Nothing
    End Function

    ''' <summary>
    ''' Whether the key name is one of the names, case ignored.
    ''' </summary>
    Public Shared Function ContainsPath(ByVal names As String(), ByVal keyName As String) As Boolean
        Return names.Contains(keyName, StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' A file name from the present time, to the millisecond, or the day alone.
    ''' </summary>
    Public Shared Function GetTimeStamp(ByVal withTime As Boolean) As String
        Return Date.Now.ToString(If(withTime, "yyyy-MM-dd HH-mm-ss-fff", "yyyy-MM-dd"))
    End Function

    ''' <summary>
    ''' Gives the target list the column texts of the source list.
    ''' </summary>
    Public Shared Sub Link(ByVal source As ListView, ByVal target As ListView)
        For i As Integer = 0 To Math.Min(source.Columns.Count, target.Columns.Count) - 1
            target.Columns(i).Text = source.Columns(i).Text
        Next
    End Sub

    ''' <summary>
    ''' Gives the targets the text of the source.
    ''' </summary>
    Public Shared Sub Link(ByVal source As Control, ByVal targets As Control())
        For Each target As Control In targets
            target.Text = source.Text
        Next
    End Sub

    ''' <summary>
    ''' The parts of the text between the separators, empty parts left out.
    ''' </summary>
    Public Shared Function SplitText(ByVal text As String, ByVal separator As Char) As String()
        Return text.Split(New Char() {separator}, StringSplitOptions.RemoveEmptyEntries)
    End Function
End Class
