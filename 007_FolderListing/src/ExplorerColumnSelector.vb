Imports c
Imports MineLor.Interop.Enums

Partial Class ExplorerColumnSelector
    Implements IFormHost

    Public Sub New()

        InitializeComponent()
        MyMenu.d()
        LV.c()
        FormServices.c(Me)
        FormServices.b(Me)

        ' Each item's list index is the number written as <n>, so reordering or filtering this
        ' list changes what existing formats refer to.
        Dim ListFolders As New FolderItem(CSIDL.WINDOWS)
        For Each ListSFolder As String In ListFolders.a()
            LV.Items.Add(ListSFolder)
        Next

    End Sub

    ''' <summary>
    ''' Raw, unvalidated text; the user can also type here, so it may be empty.
    ''' </summary>
    Public ReadOnly Property ColumnFormat() As String
        Get
            Return TB.Text
        End Get
    End Property


    Private Sub LV_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles LV.DoubleClick
        ' Code that handles double clicking an item

        For Each ItemLv As ListViewItem In LV.SelectedItems
            ' One token per selected item, with no separator or duplicate check.
            TB.AppendText("<" & ItemLv.Index & ">")
        Next
    End Sub

    Private Sub AddColumnToTextBox(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs)
        TB.AppendText("<" & e.ClickedItem.Tag & ">")
    End Sub

    Private Sub LV_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles LV.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            For Each ItemLv As ListViewItem In LV.SelectedItems
                TB.AppendText("<" & ItemLv.Index & ">")
            Next
        End If
    End Sub

    Private Sub IFormHost_FinalizeUIOnFormLoad(ByVal toeventraise As FormEventArgs) Implements IFormHost.b

    End Sub

    Private Sub IFormHost_SetUIOnFormLoad(ByVal toeventraise As FormEventArgs) Implements IFormHost.a

    End Sub

    Private Function IFormHost_RetrieveClassUniqueName() As String Implements IFormHost.a
        Return "FolderListing.ExplorerColumnSelector"
    End Function
End Class
