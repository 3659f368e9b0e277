' Keeps a grid and a tray drop-down menu in step with a store of tray icons, and lets the user
' click, hide, reorder and sort them. The constructor reads settings from the registry, hooks the
' store's four change events and registers the hot key. Each store event is posted through
' BeginInvoke to a handler that edits the grid row at the event's index, and adds or removes that
' item's menu button. Closing unhooks the events first, then writes the settings and the item list
' back under the same key.
Imports Microsoft.Win32
Imports Common
Imports Common.Input
Imports Common.Registry

Namespace App
Friend Class MainForm
    Implements IMenuVisitor
#Region "Field"
    ''' <summary>
    ''' Holds the TrayItem objects that back the grid. Grid row i is kept as item i, so every index
    ''' in the store's events and in Move is also a row index.
    ''' </summary>
    Private m_Model As ItemStore
    ''' <summary>
    ''' Filled from the registry in New and written back in OnFormClosed. IsVisible comes from the
    ''' "Protect" value and decides whether a password is asked for. OwnerCallback holds the hot key
    ''' combination.
    ''' </summary>
    Private m_MySetting As MenuState
    Dim c_BeingChanged As Boolean
    Private m_MyContextMenu As TrayMenuDropDown
    Dim m_HotKeyClass As HotKeyRegistry
    ''' <summary>
    ''' -1 means no hot key is registered. Any other value is the ID that Unregister and GetHotKey
    ''' need.
    ''' </summary>
    Dim m_HotKeyID As Integer
#End Region 'Field

#Region "Form Event"
    ''' <summary>
    ''' Reads back what OnFormClosed saved.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Settings must be read before RegisterHotKey runs further down, because RegisterHotKey
        ' registers whatever combination OwnerCallback holds.
        Dim TheKey As RegistryKey = Program.GetApplication().Settings.Key
        m_MySetting = New MenuState()
        m_MySetting.IsVisible = RegistryHelper.GetValue(Of Boolean)(TheKey, "Protect", False)
        m_MySetting.IsActive = RegistryHelper.GetValue(Of Boolean)(TheKey, "EnableHotKey", False)
        ' A stored value of 0, or no value at all, is passed to HotKeyCombination.FromInt32 as 0.
        ' The closing code stores the combination back through its Value property.
        m_MySetting.OwnerCallback = HotKeyCombination.FromInt32(RegistryHelper.GetValue(Of Integer)(TheKey, "HotKey", 0))
        TSMIReverse.Checked = RegistryHelper.GetValue(Of Boolean)(TheKey, "ReverseSortOrder", False)
        m_Model = New ItemStore(TheKey.CreateSubKey("HiddenItems"))
        AddHandler m_Model.OnNewItemInserted, AddressOf OnModelNewItemInserted
        AddHandler m_Model.OnItemRemoved, AddressOf OnModelItemRemoved
        AddHandler m_Model.OnItemModified, AddressOf OnModelItemModified
        AddHandler m_Model.OnOrderChanged, AddressOf OnModelOrderChanged
        m_MyContextMenu = New TrayMenuDropDown()
        m_HotKeyClass = New HotKeyRegistry()
        ' Set before the optional RegisterHotKey call, so the ID stays -1 when the hot key is
        ' disabled. TSBOptions_Clicked relies on -1 to tell that nothing is registered.
        m_HotKeyID = -1
        If m_MySetting.IsActive Then RegisterHotKey()
        NIC.Icon = Me.Icon
        NIC.Text = Me.Text
        TSMIMainForm.Text = Me.Text
        PaletteManager1.ApplyTexts()
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        ' Another start of the application is routed into the same path as the hot key. That path
        ' only shows the window and asks for the password when protection is on.
        Program.GetApplication().AddStartupHandler(AddressOf OnShowRequested)
    End Sub

    ''' <summary>
    ''' The icons are listed once the window has its handle, which the model's changes are posted to.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        RefreshList()
    End Sub

    ''' <summary>
    ''' A later start shows the window, as the hot key does.
    ''' </summary>
    Private Sub OnShowRequested(ByVal sender As Object, ByVal e As c.StartupEventArgs)
        OnHotKeyPressed()
    End Sub

    ''' <summary>
    ''' The store's handlers are removed before the base call. Without this, a change in the store
    ''' after closing has begun would still post work to this form.
    ''' </summary>
    Protected Overloads Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        RemoveHandler m_Model.OnNewItemInserted, AddressOf OnModelNewItemInserted
        RemoveHandler m_Model.OnItemRemoved, AddressOf OnModelItemRemoved
        RemoveHandler m_Model.OnItemModified, AddressOf OnModelItemModified
        RemoveHandler m_Model.OnOrderChanged, AddressOf OnModelOrderChanged
        MyBase.OnFormClosing(e)
    End Sub

    Protected Overloads Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Dim TheKey As RegistryKey
        TheKey = Program.GetApplication().Settings.Key

        TheKey.SetValue("ReverseSortOrder", TSMIReverse.Checked)
        TheKey.SetValue("Protect", m_MySetting.IsVisible)
        TheKey.SetValue("EnableHotKey", m_MySetting.IsActive)
        ' OwnerCallback.Value is the integer that New turns back into a combination with
        ' FromInt32.
        TheKey.SetValue("HotKey", m_MySetting.OwnerCallback.Value)

        Dim TheSubKey As RegistryKey = TheKey.CreateSubKey("HiddenItems")
        ' Subkeys from the previous save are cleared first. Otherwise a shorter list would leave
        ' stale numbered subkeys behind, and they would load again as hidden items.
        RegistryHelper.DeleteSubKeys(TheSubKey)
        Dim i As Integer
        For i = 0 To m_Model.ItemList.Count - 1
            ' Each item gets a subkey named by its position, padded to three digits (7 becomes
            ' "007", 12 becomes "012"). For positions 0 to 999, the names then sort as strings in
            ' list order.
            m_Model.ItemList(i).SaveSettingTo(TheSubKey.CreateSubKey(i.ToString().PadLeft(3, "0"c)))
        Next i

        TheKey = Nothing

        MyBase.OnFormClosed(e)
    End Sub
#End Region 'Form Event

    Private Sub TSBRefresh_Clicked() Handles TSBRefresh.Click
        RefreshList()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid and the drop-down from nothing. Both are cleared before the store
    ''' refreshes, so no row or button from an earlier pass survives next to the new ones.
    ''' </summary>
    Private Sub RefreshList()
        c_BeingChanged = True
        DGV.Rows.Clear()
        m_MyContextMenu.MenuStrip.Items.Clear()
        m_Model.Refresh()
        Dim i As TrayItem
        For Each i In m_Model.Items
            InsertNewItemToDGV(i)
        Next i
        c_BeingChanged = False
    End Sub

#Region "Data Get/Put"
    ''' <summary>
    ''' Appends a row whose cell order follows ColumnIndex2 and keeps the item in the row's Tag.
    ''' Only an item that is not Visible also gets a button in the drop-down menu.
    ''' </summary>
    Private Sub InsertNewItemToDGV(ByVal pIcon As TrayItem)
        With DGV.Rows(DGV.Rows.Add(pIcon.VisibleState, pIcon.Visible, pIcon.Icon, _
                                   pIcon.Tip, pIcon.ExecutablePath, _
                                   pIcon.TheNICWnd.Name, pIcon.TheNICWnd.Text))
            .Tag = pIcon
        End With
        If Not pIcon.Visible Then
            InsertIconToListView(pIcon)
        End If
    End Sub
    ''' <summary>
    ''' Same as InsertNewItemToDGV, but places the row at pIndex. That keeps the row at the index
    ''' the store reported, rather than at the end.
    ''' </summary>
    Private Sub InsertNewItemToDGV_With_PostInsertAction(ByVal pIndex As Integer, ByVal pIcon As TrayItem)
        DGV.Rows.Insert(pIndex, pIcon.VisibleState, pIcon.Visible, pIcon.Icon, _
                                pIcon.Tip, pIcon.ExecutablePath, _
                                pIcon.TheNICWnd.Name, pIcon.TheNICWnd.Text)
        DGV.Rows(pIndex).Tag = pIcon
        If Not pIcon.Visible Then
            InsertIconToListView(pIcon)
        End If
    End Sub

    ''' <summary>
    ''' Cell positions of a grid row. They must match the argument order of the two Rows.Add/Insert
    ''' calls, because UpdateItem and the click handlers find cells by these values.
    ''' </summary>
    Private Enum ColumnIndex2
        Hide
        Visible
        Icon
        Tip
        Program
        WindowClass
        WindowCaption
    End Enum
#End Region 'Data Get/Put

    ''' <summary>
    ''' Returns Nothing unless exactly one row is selected. Each caller checks the count first, so
    ''' the returned item is never Nothing when it is used.
    ''' </summary>
    Private Function GetSelectedIcon() As TrayItem
        If DGV.SelectedRows.Count = 1 Then
            Return DGV.SelectedRows(0).Tag
        End If
        Return Nothing
    End Function

    Private Sub TSBLeftClick_Clicked() Handles TSBLeftClick.Click
        If DGV.SelectedRows.Count = 1 Then
            GetSelectedIcon().LeftClick()
        End If
    End Sub
    Private Sub TSBRightClick_Clicked() Handles TSBRightClick.Click
        If DGV.SelectedRows.Count = 1 Then
            GetSelectedIcon().RightClick()
        End If
    End Sub
    Private Sub TSBDoubleClick_Clicked() Handles TSBDoubleClick.Click
        If DGV.SelectedRows.Count = 1 Then
            GetSelectedIcon().DoubleClick()
        End If
    End Sub

#Region "Move"
    ''' <summary>
    ''' Only asks the store to move the item. The grid row itself moves later, in MoveRow, when the
    ''' store raises OnOrderChanged.
    ''' </summary>
    Private Sub DirectionButton_Clicked() Handles TSBMoveLeft.Click

        If DGV.SelectedRows.Count = 1 Then
            Dim TheIndex As Integer = DGV.SelectedRows(0).Index

            If TheIndex > 0 Then _
                m_Model.Move(TheIndex, TheIndex - 1)
        End If
    End Sub
    Private Sub DirectionButton2_Clicked() Handles TSBMoveRight.Click
        If DGV.SelectedRows.Count = 1 Then
            Dim TheIndex As Integer = DGV.SelectedRows(0).Index

            ' Blocks moving past the end. With 5 items, the row at index 4 stays where it is.
            If TheIndex < m_Model.Items.Count - 1 Then _
                m_Model.Move(TheIndex, TheIndex + 1)
        End If
    End Sub
    Private Sub TSMISortByTip_Clicked() Handles TSMISortByTip.Click
        ' A Direction of -1 flips each comparison. Tips "a" and "b" compare as -1, times -1 gives
        ' 1, so "b" sorts first when Reverse is checked.
        Dim Direction As Integer = If(TSMIReverse.Checked, -1, 1)
        m_Model.Sort(Function(x As TrayItem, y As TrayItem) Direction * String.Compare(x.Tip, y.Tip, StringComparison.CurrentCultureIgnoreCase))
    End Sub
    Private Sub TSMISortByProgram_Clicked() Handles TSMISortByProgram.Click
        Dim Direction As Integer = If(TSMIReverse.Checked, -1, 1)
        ' Compares only the file name without folder or extension, so "C:\x\Beta.exe" sorts after
        ' "D:\Alpha.exe".
        m_Model.Sort(Function(x As TrayItem, y As TrayItem) Direction * String.Compare(System.IO.Path.GetFileNameWithoutExtension(x.ExecutablePath), System.IO.Path.GetFileNameWithoutExtension(y.ExecutablePath), StringComparison.CurrentCultureIgnoreCase))
    End Sub
#End Region 'Move

#Region "ToolStripButton"
    ''' <summary>
    ''' Creates an image-only menu button for a hidden icon. It stores the button back on the item,
    ''' so UpdateItem can change its image and text and RemoveIconFromList can find it.
    ''' </summary>
    Private Sub InsertIconToListView(ByVal pIcon As TrayItem)
        Dim tsb As New ToolStripButton(pIcon.Tip)
        tsb.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsb.DoubleClickEnabled = True
        tsb.Image = pIcon.Icon
        tsb.Tag = pIcon
        pIcon.TheToolStrip = tsb

        ' Press and release are forwarded as separate mouse actions, each carrying its own button
        ' state.
        AddHandler tsb.MouseDown, AddressOf tsb_MouseDown
        AddHandler tsb.MouseUp, AddressOf tsb_MouseUp
        AddHandler tsb.DoubleClick, AddressOf tsb_DoubleClick

        m_MyContextMenu.MenuStrip.Items.Add(tsb)
    End Sub
    ''' <summary>
    ''' Does nothing for an item that never got a button.
    ''' </summary>
    Private Sub RemoveIconFromList(ByVal pIcon As TrayItem)
        If pIcon.TheToolStrip IsNot Nothing Then _
            m_MyContextMenu.MenuStrip.Items.Remove(pIcon.TheToolStrip)
    End Sub
    Private Sub tsb_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim TheButton As TrayItem = CType(CType(sender, ToolStripItem).Tag, TrayItem)
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            TheButton.SendMouseAction(MouseAction.LeftButtonDown)
        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            TheButton.SendMouseAction(MouseAction.RightButtonDown)
        End If
    End Sub
    Private Sub tsb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim TheButton As TrayItem = CType(CType(sender, ToolStripItem).Tag, TrayItem)
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            TheButton.SendMouseAction(MouseAction.LeftButtonUp)
        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            TheButton.SendMouseAction(MouseAction.RightButtonUp)
        End If
    End Sub
    Private Sub tsb_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        CType(CType(sender, ToolStripItem).Tag, TrayItem).DoubleClick()
    End Sub
#End Region 'ToolStripButton

#Region "Model Event"
    ''' <summary>
    ''' Posted rather than run on a thread of its own, so that the grid takes the store's changes in
    ''' the order they were made.
    ''' </summary>
    Private Sub OnModelItemModified(ByVal sender As Object, ByVal e As ItemStatusEventArgs)
        ' Posted rather than run on a thread of its own, so that the grid takes the model's changes
        ' in the order they were made.
        Me.BeginInvoke(New Consumer(Of ItemStatusEventArgs)(AddressOf UpdateItem), e)
    End Sub
    ''' <summary>
    ''' e.Changes is read as bit flags: 1 = tip, 2 = icon, 4 = visibility. For example, a value of 6
    ''' updates the icon and the visibility but leaves the tip alone.
    ''' </summary>
    Private Sub UpdateItem(ByVal e As ItemStatusEventArgs)
        Dim TheRow As DataGridViewRow
        Dim TheItem As TrayItem
        Dim NowVisible As Boolean
        If Me.InvokeRequired Then
            If Me.IsHandleCreated Then
                Me.Invoke(New Consumer(Of ItemStatusEventArgs)(AddressOf UpdateItem), New Object() {e})
            End If
        Else
            TheRow = DGV.Rows(e.Index)
            TheItem = CType(TheRow.Tag, TrayItem)
            If (CInt(e.Changes) And 2) > 0 Then
                TheRow.Cells(ColumnIndex2.Icon).Value = TheItem.Icon
                If TheItem.TheToolStrip IsNot Nothing Then
                    TheItem.TheToolStrip.Image = TheItem.Icon
                End If
            End If
            If (CInt(e.Changes) And 4) > 0 Then
                NowVisible = TheItem.Visible
                ' Acts only when the grid's Visible cell disagrees with the item. A repeated flag,
                ' or a cell already set by the user, therefore never adds a second button.
                If CBool(TheRow.Cells(ColumnIndex2.Visible).Value) <> NowVisible Then
                    TheRow.Cells(ColumnIndex2.Visible).Value = NowVisible
                    ' Moving from hidden to visible removes the menu button. Moving from visible
                    ' to hidden adds one.
                    If NowVisible Then
                        RemoveIconFromList(TheItem)
                    Else
                        InsertIconToListView(TheItem)
                    End If
                End If
            End If
            If (CInt(e.Changes) And 1) > 0 Then
                TheRow.Cells(ColumnIndex2.Tip).Value = TheItem.Tip
                If TheItem.TheToolStrip IsNot Nothing Then
                    TheItem.TheToolStrip.Text = TheItem.Tip
                End If
            End If
        End If
    End Sub

    Private Sub OnModelItemRemoved(ByVal sender As Object, ByVal e As ItemEventArgs)
        Me.BeginInvoke(New Consumer(Of Integer)(AddressOf RemoveRow), e.Index)
    End Sub
    ''' <summary>
    ''' The row's Visible cell records whether the item got a menu button. The button is removed
    ''' before the row itself goes.
    ''' </summary>
    Private Sub RemoveRow(ByVal pIndex As Integer)
        Dim TheCell As DataGridViewCell
        Dim TheRow As DataGridViewRow
        If Me.InvokeRequired Then
            Me.Invoke(New Consumer(Of Integer)(AddressOf RemoveRow), New Object() {pIndex})
        Else
            TheRow = DGV.Rows(pIndex)
            TheCell = TheRow.Cells(ColumnIndex2.Visible)
            If Not CBool(TheCell.Value) Then
                RemoveIconFromList(CType(TheRow.Tag, TrayItem))
            End If
            DGV.Rows.RemoveAt(pIndex)
        End If
    End Sub

    Private Sub OnModelOrderChanged(ByVal sender As Object, ByVal e As GridUpdateArgs)
        Me.BeginInvoke(New Consumer(Of GridUpdateArgs)(AddressOf MoveRow), e)
    End Sub
    ''' <summary>
    ''' Hands the move to GridHelpers.MoveRow using the old and new indices from the store.
    ''' </summary>
    Private Sub MoveRow(ByVal e As GridUpdateArgs)
        If Me.InvokeRequired Then
            Me.Invoke(New Consumer(Of GridUpdateArgs)(AddressOf MoveRow), New Object() {e})
        Else
            c_BeingChanged = True
            GridHelpers.MoveRow(DGV, e.OldIndex, e.NewIndex)
            c_BeingChanged = False
        End If
    End Sub

    ''' <summary>
    ''' Moves an item by cloning it, removing the original and inserting the clone. Checked,
    ''' Selected and Focused are copied over by hand. pTo counts positions after the removal: moving
    ''' index 0 to 2 in four items leaves it third. A pTo of -1 appends it.
    ''' </summary>
    Public Shared Function MoveListViewItem(ByVal pListView As ListView, ByVal pFrom As Integer, ByVal pTo As Integer) As ListViewItem
        Dim WasFocused As Boolean
        Dim OldItem As ListViewItem = pListView.Items(pFrom)
        Dim NewItem As ListViewItem
        Dim WasSelected As Boolean = OldItem.Selected
        WasFocused = OldItem.Focused
        NewItem = CType(OldItem.Clone(), ListViewItem)
        NewItem.Checked = OldItem.Checked
        pListView.Items.RemoveAt(pFrom)
        If pTo = -1 Then
            pListView.Items.Add(NewItem)
        Else
            pListView.Items.Insert(pTo, NewItem)
        End If
        NewItem.Selected = WasSelected
        NewItem.Focused = WasFocused
        Return NewItem
    End Function

    Private Sub OnModelNewItemInserted(ByVal sender As Object, ByVal e As ItemEventArgs)
        Me.BeginInvoke(New Consumer(Of Integer)(AddressOf InsertRow), e.Index)
    End Sub
    ''' <summary>
    ''' Takes the item from the store at run time, at the index the event reported.
    ''' </summary>
    Private Sub InsertRow(ByVal pIndex As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(New Consumer(Of Integer)(AddressOf InsertRow), New Object() {pIndex})
        Else
            c_BeingChanged = True
            InsertNewItemToDGV_With_PostInsertAction(pIndex, m_Model.Items(pIndex))
            c_BeingChanged = False
        End If
    End Sub
#End Region 'Model Event

#Region "Tray"
    Private Sub TSMIExit_Clicked() Handles TSMIExit.Click
        ' When protection is on, closing needs a correct password. A wrong one leaves the
        ' application running.
        If m_MySetting.IsVisible AndAlso Not Program.GetApplication().Settings.VerifyPassword() Then
            Return
        End If
        Me.Close()
    End Sub
    Private Sub ToggleVisible_Clicked() Handles TSMIMainForm.Click, NIC.DoubleClick
        ' A password is asked for only to show the window. Hiding it never needs one.
        If Not Me.Visible AndAlso m_MySetting.IsVisible AndAlso Not Program.GetApplication().Settings.VerifyPassword() Then
            Return
        End If
        Me.Visible = Not Me.Visible
    End Sub
    Private Sub NIC_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NIC.MouseClick
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If m_MySetting.IsVisible AndAlso Not Program.GetApplication().Settings.VerifyPassword() Then
                Return
            End If
            ' The left button opens the menu of hidden icons at the cursor, behind the same
            ' password check.
            CType(m_MyContextMenu, ToolStripDropDown).Show(Control.MousePosition)
        End If
    End Sub
    ''' <summary>
    ''' Only ever shows the window. If the window is already visible, nothing happens.
    ''' </summary>
    Private Sub OnHotKeyPressed()
        If Not Me.Visible Then
            If m_MySetting.IsVisible AndAlso Not Program.GetApplication().Settings.VerifyPassword() Then
                Return
            End If
            Me.Show()
        End If
    End Sub
#End Region 'Tray

#Region "Grid"
    Private Sub DGV_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV.CellContentClick
        ' Columns 0 and 1 are the Hide and Visible check boxes.
        If e.RowIndex >= 0 And e.ColumnIndex <= 1 Then
            Dim OldValue As Boolean
            Dim TheRow As DataGridViewRow = DGV.Rows(e.RowIndex)
            Dim TheItem As TrayItem = CType(TheRow.Tag, TrayItem)
            OldValue = CBool(TheRow.Cells(e.ColumnIndex).Value)
            If e.ColumnIndex = ColumnIndex2.Visible Then
                ' Only the item is changed here. UpdateItem sets the Visible cell later, when a
                ' change with flag 4 arrives.
                TheItem.Visible = Not OldValue
            ElseIf e.ColumnIndex = ColumnIndex2.Hide Then
                ' VisibleState has no change flag, so the Hide cell is written here directly.
                TheItem.VisibleState = Not OldValue
                TheRow.Cells(e.ColumnIndex).Value = Not OldValue
            End If
        End If
    End Sub
    Private Sub DGV_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        If e.RowIndex >= 0 And e.ColumnIndex = ColumnIndex2.Icon Then
            Dim TheRow As DataGridViewRow = DGV.Rows(e.RowIndex)
            ' Acts only when the click lands on the icon image itself, not on the empty space
            ' around it in the cell.
            If TheRow.Cells(e.ColumnIndex).GetContentBounds(e.RowIndex).Contains(e.Location) Then
                If e.Button = System.Windows.Forms.MouseButtons.Left Then
                    CType(TheRow.Tag, TrayItem).LeftClick()
                ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
                    CType(TheRow.Tag, TrayItem).RightClick()
                End If
            End If
        End If
    End Sub
    Private Sub DGV_CellMouseDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDoubleClick
        If e.RowIndex >= 0 And e.ColumnIndex = ColumnIndex2.Icon AndAlso e.Button = System.Windows.Forms.MouseButtons.Left Then
            Dim TheRow As DataGridViewRow = DGV.Rows(e.RowIndex)
            If TheRow.Cells(e.ColumnIndex).GetContentBounds(e.RowIndex).Contains(e.Location) Then
                CType(TheRow.Tag, TrayItem).DoubleClick()
            End If
        End If
    End Sub
#End Region 'Grid

    Private Sub TSBOptions_Clicked() Handles TSBOptions.Click
        With New SettingsForm(m_Model, m_MySetting)
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' SettingsForm edits m_MySetting in place, so after OK it already holds the new
                ' settings.
                If m_MySetting.IsActive Then
                    If m_HotKeyID = -1 Then
                        RegisterHotKey()
                    ElseIf HotKeyCombination.AreDifferent(m_HotKeyClass.GetHotKey(m_HotKeyID), m_MySetting.OwnerCallback) Then
                        m_HotKeyClass.Unregister(m_HotKeyID)

                        RegisterHotKey()
                    End If
                Else
                    ' Unregisters only when the registry holds one hot key. The ID is then reset
                    ' to -1 so a later enable registers again.
                    If m_HotKeyClass.Count = 1 Then
                        m_HotKeyClass.Unregister(m_HotKeyID)

                        m_HotKeyID = -1
                    End If
                End If
            End If
        End With
    End Sub
    Private Sub RegisterHotKey()
        m_HotKeyID = m_HotKeyClass.Register(m_MySetting.OwnerCallback, AddressOf OnHotKeyPressed)
        ' A negative ID means the combination could not be registered. m_HotKeyID keeps that
        ' value, so the Options path will not call Unregister with it.
        If m_HotKeyID < 0 Then
            GridHelpers.ShowWarning("Can not register hotkey " & m_MySetting.OwnerCallback.ToString() & System.Environment.NewLine & _
                                    "The hotkey may be used by another application")
        End If
    End Sub

#Region "ILocalizable"
    ''' <summary>
    ''' Runs on Leave and copies the grid's Tip and Program column headers into the two sort menu
    ''' items. The sort menu then shows the same words as the columns.
    ''' </summary>
    Private Sub ApplyText(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
        TSMISortByTip.Text = CTip.HeaderText
        TSMISortByProgram.Text = CProgram.HeaderText
    End Sub
    Private Sub PrepareText(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
    End Sub
    ''' <summary>
    ''' Fixed name under which this form's texts are looked up.
    ''' </summary>
    Private Function GetLocalizationName() As String Implements IMenuVisitor.GetName
        Return "TrayIconManager.MainForm"
    End Function
#End Region 'ILocalizable

End Class
End Namespace
