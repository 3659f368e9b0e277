Namespace BrokenShortcuts
    ''' <summary>
    ''' A scanner whose results are items of one kind, one list row each: the search collects them,
    ''' and deleting the checked rows deletes their items.
    ''' </summary>
    Friend MustInherit Class ResultScanner(Of T)
        Inherits ScannerBase

        Private ReadOnly found As New List(Of T)
        Private results As T() = New T() {}

        Public ReadOnly Property Items As T()
            Get
                Return Me.results
            End Get
        End Property

        Protected MustOverride Function CreateItem(ByVal item As T) As ListViewItem
        ''' <summary>
        ''' Deletes the result at index from the disk; throws when it cannot.
        ''' </summary>
        Protected MustOverride Sub RemoveAt(ByVal index As Integer)
        ''' <summary>
        ''' Searches the folders, handing each result to AddResult.
        ''' </summary>
        Protected MustOverride Sub ScanFolders(ByVal paths As String())

        Protected Sub AddResult(ByVal item As T)
            Me.found.Add(item)
        End Sub

        Protected Overrides Sub SortResults(ByVal paths As String())
            Me.found.Clear()
            Me.ScanFolders(paths)
            Me.results = Me.found.ToArray()
            Me.found.Clear()
        End Sub

        Protected Overrides Function ListViewItems() As ListViewItem()
            Dim rows(Me.results.Length - 1) As ListViewItem
            For i As Integer = 0 To rows.Length - 1
                rows(i) = Me.CreateItem(Me.results(i))
            Next
            Return rows
        End Function

        Protected Overrides Sub ClearText()
            Me.results = New T() {}
        End Sub

        ''' <summary>
        ''' Row i shows result i. A result that was deleted leaves both the results and the list; one
        ''' that failed stays, and so does every row after a cancel.
        ''' </summary>
        Public Overrides Sub RemoveChecked(ByVal checkedItems As IEnumerable)
            Dim removed As New HashSet(Of Integer)
            For Each i As Integer In checkedItems
                If Me.isCancelled Then Exit For
                Try
                    Me.RemoveAt(i)
                    removed.Add(i)
                Catch
                End Try
            Next
            If removed.Count = 0 Then Return
            Dim rows(Me.ListView.Items.Count - 1) As ListViewItem
            Me.ListView.Items.CopyTo(rows, 0)
            Dim keptItems As New List(Of T)
            Dim keptRows As New List(Of ListViewItem)
            For i As Integer = 0 To Me.results.Length - 1
                If Not removed.Contains(i) Then
                    keptItems.Add(Me.results(i))
                    keptRows.Add(rows(i))
                End If
            Next
            Me.results = keptItems.ToArray()
            Me.ListView.BeginUpdate()
            Me.ListView.Items.Clear()
            Me.ListView.Items.AddRange(keptRows.ToArray())
            Me.ListView.EndUpdate()
        End Sub
    End Class
End Namespace
