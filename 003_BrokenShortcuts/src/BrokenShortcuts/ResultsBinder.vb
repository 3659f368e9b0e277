Namespace BrokenShortcuts
    ''' <summary>
    ''' Hands a result list's view the list's section of the language file once the list is shown,
    ''' as FormRegistry does for a form. The suite ships no language file, so the section is empty.
    ''' </summary>
    Friend NotInheritable Class ResultsBinder
        Public Event ResultsChanged(ByVal entry As ScanEntry)

        Private WithEvents list As ListView

        Public Sub New(ByVal list As ListView)
            Me.list = list
        End Sub

        Private Sub OnListShown(ByVal sender As Object, ByVal e As EventArgs) Handles list.HandleCreated
            RaiseEvent ResultsChanged(New ScanEntry With {.Name = Me.list.Name})
        End Sub
    End Class
End Namespace
