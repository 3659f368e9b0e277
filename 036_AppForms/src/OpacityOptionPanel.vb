''' <summary>
''' Option control panel.
''' </summary>
Friend NotInheritable Class OpacityOptionPanel

#Region "New"
    '''<summary>
    '''  Constructor.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.TC.SetTracksGlobalPalette(True)
        ListViewHelper2.FitColumn(Me.MenuListView)
    End Sub
#End Region

#Region "Specific menu : handles"
    '''<summary>
    '''  Update text on selecting a menu item.
    ''' </summary>
    Private Sub MenuListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuListView.SelectedIndexChanged
        ' Skipped when zero or several items are selected, so the selector keeps its last value.
        If Me.MenuListView.SelectedItems.Count = 1 Then
            Me.SOMenu.SetOpacityText(Me.MenuListView.SelectedItems(0).Text)
        End If
    End Sub
    '''<summary>
    '''  Update menu item's text
    ''' </summary>
    Private Sub ButMenuChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButMenuChange.Click
        ' Only a single selected item is changed. With none or several selected, the click does
        ' nothing, so one value is never written over many items.
        If Me.MenuListView.SelectedItems.Count = 1 Then
            Me.MenuListView.SelectedItems(0).Text = Me.SOMenu.OpacityText()
        End If
    End Sub
    '''<summary>
    '''  Add a new menu item
    ''' </summary>
    Private Sub ButMenuAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButMenuAdd.Click
        ' Appends the selector's current value at the end of the list. Nothing here checks for
        ' duplicates, so the same preset can appear twice.
        Me.MenuListView.Items.Add(Me.SOMenu.OpacityText())
    End Sub
    '''<summary>
    '''  Delete a menu item
    ''' </summary>
    Private Sub ButMenuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButMenuDelete.Click
        ListViewHelper2.DeleteSelected(Me.MenuListView)
    End Sub
    '''<summary>
    '''  Move down a menu item
    ''' </summary>
    Private Sub ButMenuDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButMenuDown.Click
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(Me.MenuListView, c.MoveDirection.Down)
    End Sub
    '''<summary>
    '''  Move up a menu item
    ''' </summary>
    Private Sub ButMenuUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButMenuUp.Click
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(Me.MenuListView, c.MoveDirection.Up)
    End Sub
#End Region
End Class
