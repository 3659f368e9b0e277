Imports System.Text.RegularExpressions

Namespace c
    ''' <summary>
    ''' Orders the rows of a ListView by the text of one column, as ListViewItemSorter. Runs of
    ''' digits compare by their number, so "a.RT2.bin" comes before "a.RT10.bin".
    ''' </summary>
    Public Class ColumnSorter
        Implements IComparer

        ''' <summary>
        ''' The column compared; 0 is the item's own text.
        ''' </summary>
        Public Property SortColumn As Integer

        ''' <summary>
        ''' How a column's text compares. True/False and Yes/No order as their text does; a date
        ''' orders by its time.
        ''' </summary>
        Public Enum ColumnKind
            Text
            [Boolean]
            YesNo
            DateTime
            ''' <summary>
            ''' Compares as text does: runs of digits by their number.
            ''' </summary>
            Number
            ''' <summary>
            ''' Unticked rows first.
            ''' </summary>
            Checked
        End Enum

        ''' <summary>
        ''' The kind of the sorted column, for a sorter given no kinds by Attach.
        ''' </summary>
        Public Property ValueType As ColumnKind

        ''' <summary>
        ''' Sorts by the column next, in the reverse order when it is already the sorted one.
        ''' </summary>
        Public Sub SetColumn(ByVal column As Integer)
            _descending = column = SortColumn AndAlso Not _descending
            SortColumn = column
        End Sub

        Public Class SortChangedEventArgs
            Inherits EventArgs
        End Class

        ''' <summary>
        ''' Raised after a click on a column header has sorted the list.
        ''' </summary>
        Public Event SortChanged(ByVal sender As Object, ByVal e As SortChangedEventArgs)

        Private _kinds As ColumnKind() = New ColumnKind() {}
        Private _descending As Boolean

        ''' <summary>
        ''' Sorts the list by a column when its header is clicked, a second click on the same
        ''' column in the reverse order. kinds gives the kind of each column by its position.
        ''' </summary>
        Public Shared Function Attach(ByVal listView As ListView, ByVal kinds As ColumnKind()) As ColumnSorter
            Dim sorter As New ColumnSorter With {._kinds = kinds}
            AddHandler listView.ColumnClick, AddressOf sorter.OnColumnClick
            Return sorter
        End Function

        Private Sub OnColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs)
            Dim listView As ListView = DirectCast(sender, ListView)
            _descending = listView.ListViewItemSorter Is Me AndAlso e.Column = SortColumn AndAlso Not _descending
            SortColumn = e.Column
            listView.ListViewItemSorter = Me
            listView.Sort()
            RaiseEvent SortChanged(Me, New SortChangedEventArgs)
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim a As String = DirectCast(x, ListViewItem).SubItems(SortColumn).Text, b As String = DirectCast(y, ListViewItem).SubItems(SortColumn).Text
            Dim result As Integer
            Dim kind As ColumnKind = If(SortColumn < _kinds.Length, _kinds(SortColumn), ValueType)
            If kind = ColumnKind.DateTime Then
                result = Date.Compare(CDate(a), CDate(b))
            ElseIf kind = ColumnKind.Checked Then
                result = DirectCast(x, ListViewItem).Checked.CompareTo(DirectCast(y, ListViewItem).Checked)
            Else
                result = CompareText(a, b)
            End If
            Return If(_descending, -result, result)
        End Function

        Private Shared Function CompareText(ByVal a As String, ByVal b As String) As Integer
            Dim partsA As String() = Regex.Split(a, "(\d+)"), partsB As String() = Regex.Split(b, "(\d+)")
            For i As Integer = 0 To Math.Min(partsA.Length, partsB.Length) - 1
                Dim result As Integer
                ' Split puts the digit runs at the odd places; the longer number is the larger.
                If i Mod 2 = 1 Then result = partsA(i).TrimStart("0"c).Length.CompareTo(partsB(i).TrimStart("0"c).Length)
                If result = 0 Then result = String.Compare(partsA(i), partsB(i), StringComparison.CurrentCultureIgnoreCase)
                If result <> 0 Then Return result
            Next
            Return partsA.Length.CompareTo(partsB.Length)
        End Function
    End Class
End Namespace
