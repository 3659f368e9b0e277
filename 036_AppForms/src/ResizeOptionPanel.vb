' Edits a list of size texts held in MenuListView, using SSMenu as the editor for one entry.
' Selecting a single row loads its text into SSMenu. The buttons write SSMenu's text back into
' that row, append it as a new row, delete or reorder rows, or copy a row into DefaultSizeTextBox.
Imports System.Windows.Forms
Imports c
Imports ComponentFactory.Krypton.Toolkit
Friend NotInheritable Class ResizeOptionPanel : Inherits UserControl

    Public Sub New()
        Me.InitializeComponent()
        ListViewHelper2.FitColumn(MenuListView)
    End Sub

    Private Sub MenuListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuListView.SelectedIndexChanged
        ' With no rows or several rows selected, SSMenu keeps its current text.
        If MenuListView.SelectedItems.Count = 1 Then SSMenu.SetSizeText(MenuListView.SelectedItems(0).Text)
    End Sub
    Private Sub ButMenuChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMenuChange.Click
        ' Does nothing unless exactly one row is selected.
        If MenuListView.SelectedItems.Count = 1 Then MenuListView.SelectedItems(0).Text = SSMenu.GetSizeText()

    End Sub
    Private Sub ButMenuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMenuAdd.Click
        ' Adds a row with no selection check, so duplicate entries are possible.
        Me.MenuListView.Items.Add(Me.SSMenu.GetSizeText())
    End Sub
    Private Sub ButMenuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMenuDelete.Click
        ListViewHelper2.DeleteSelected(Me.MenuListView)
    End Sub
    Private Sub ButMenuDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMenuDown.Click
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(Me.MenuListView, MoveDirection.Down)
    End Sub
    Private Sub ButMenuUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMenuUp.Click
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(Me.MenuListView, MoveDirection.Up)
    End Sub

    Private Sub ButSetDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButSetDefault.Click
        ' Copies only the text, and the row stays in the list.
        If Me.MenuListView.SelectedItems.Count = 1 Then Me.DefaultSizeTextBox.Text = Me.MenuListView.SelectedItems(0).Text
    End Sub
End Class
