' Lets the user choose which entries of FileRenamerSettings.SpecialFoldersUnfiltered are stored in
' FileRenamerSettings.ExplorerColumnIndexes. Each list row keeps its entry's array index as text
' in sub-item 1. CheckItemsFromSettings and the OK handler both go through that text to match rows
' to settings, so the text, not the row position, is the link.
Imports ComponentFactory.Krypton.Toolkit
Imports TextKeys

Partial Friend NotInheritable Class ColumnSelectorForm
    Implements IMenuVisitor

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Me.LV.InitializeStyle()
        Me.LV.InitializeHeader()
        ColumnSorter.Attach(Me.LV, New ColumnSorter.ColumnKind() {ColumnSorter.ColumnKind.Checked, ColumnSorter.ColumnKind.Number, ColumnSorter.ColumnKind.Text})

        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)

        For i As Integer = 0 To FileRenamerSettings.SpecialFoldersUnfiltered.Length - 1
            Dim item As ListViewItem = Me.LV.Items.Add(String.Empty)
            item.SubItems.Add(i.ToString())
            item.SubItems.Add(FileRenamerSettings.SpecialFoldersUnfiltered(i))
            item.Checked = FileRenamerSettings.ExplorerColumnIndexes.Contains(i)
        Next
    End Sub


    Public Sub CheckItemsFromSettings()
        Try
            Dim num As Integer
            For Each num In FileRenamerSettings.ExplorerColumnIndexes
                ' First throws when no row has the index text. The empty Catch then ends the whole
                ' loop, so stored indexes after a missing one stay unchecked.
                Me.LV.Items.Cast(Of ListViewItem)().First(Function(item) item.SubItems(1).Text = num.ToString()).Checked = True
            Next
        Catch
        End Try
    End Sub


    Private Sub OnColumnChanging(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
    End Sub


    Private Sub OnColumnChanged(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
    End Sub


    Private Function GetSelectorKey() As String Implements IMenuVisitor.GetName
        Return "RenameFiles.ExplorerColumnSelector"
    End Function

    Private Sub ButOk_Click(sender As Object, e As EventArgs) Handles ButOk.Click
        Dim selected_item As Integer
        ' selected is the settings list itself, so clearing and refilling it changes the stored
        ' setting in place, and every holder of that list sees the new indexes.
        Dim selected As List(Of Integer) = FileRenamerSettings.ExplorerColumnIndexes
        selected.Clear()
        selected.Capacity = Me.LV.CheckedIndices.Count
        For Each selected_item In Me.LV.CheckedIndices
            selected.Add(CInt(Me.LV.Items(selected_item).SubItems(1).Text))
        Next
    End Sub

End Class
