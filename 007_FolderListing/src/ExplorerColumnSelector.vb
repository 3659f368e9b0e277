' Lists column names from a folder item for the Windows folder and lets the user build a format
' string by appending "<n>" tokens to a text box, which ColumnFormat returns. Double-click and
' Enter use each selected item's position in the list, while the toolstrip handler uses the
' clicked item's Tag.
Imports c
Imports MineLor.Interop.Enums

Partial Class ExplorerColumnSelector
    Implements IMenuVisitor

    Public Sub New()

        InitializeComponent()
        MyMenu.LoadTexts()
        LV.InitializeStyle()
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)

        Dim ListFolders As New FolderItem(CSIDL.CSIDL_WINDOWS)
        ' List positions follow the order of GetColumnNames, so the token "<n>" refers to the nth
        ' column it returns.
        For Each ListSFolder As String In ListFolders.GetColumnNames()
            LV.Items.Add(ListSFolder)
        Next

    End Sub

    Public ReadOnly Property ColumnFormat() As String
        Get
            Return TB.Text
        End Get
    End Property


    Private Sub LV_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles LV.DoubleClick
        ' Code that handles double clicking an item

        For Each ItemLv As ListViewItem In LV.SelectedItems
            ' Each selected item adds its own token, so selecting rows 0 and 3 appends "<0><3>".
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

    Private Sub IFormHost_FinalizeUIOnFormLoad(ByVal toeventraise As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    Private Sub IFormHost_SetUIOnFormLoad(ByVal toeventraise As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Function IFormHost_RetrieveClassUniqueName() As String Implements IMenuVisitor.GetName
        ' Fixed name this form gives for itself through the menu visitor interface.
        Return "FolderListing.ExplorerColumnSelector"
    End Function
End Class
