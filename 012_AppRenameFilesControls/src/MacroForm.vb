' Records, edits, stores and replays lists of serialized NameSpec entries. While the record toggle
' is checked, AddRecordedItem appends each entry's serialized text to the list. The list can be
' reordered, trimmed, saved by name as a string-array value in a "Macro" registry subkey, and
' later reloaded or appended from there. Replay parses each list item back into a NameSpec and
' hands it to the main form's ApplyMacroItem, either for every item or only selected ones. A user
' close hides the form instead of closing it.
Partial Friend NotInheritable Class MacroForm
    Implements IMenuVisitor
    ''' <summary>
    ''' The subkey is created or opened once, at construction, and every save, load and delete goes
    ''' through this one handle.
    ''' </summary>
    Private cr_macroKey As Microsoft.Win32.RegistryKey = Startup.GetApplication().Settings.Key.CreateSubKey("Macro")

    Public Sub New()
        InitializeComponent()
        CbB.CBInitialize()
        ButLoad.RBInitialize()

        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        MacroList.ContextMenuStrip = New ContextMenuFactory().InitMenu(TS2)
        ' Each value name under the subkey is a saved macro name, so the combo box starts out
        ' listing every stored macro.
        For Each proName As String In cr_macroKey.GetValueNames
            CbB.Items.Add(proName)
        Next
    End Sub

    Public Event HideRequested As EventHandler
    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If e.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
            RaiseEvent HideRequested(Me, EventArgs.Empty)
            Me.Hide()
            ' Cancelling keeps this instance and its unsaved list for the next show; other close
            ' reasons, such as application shutdown, go through.
            e.Cancel = True
        End If
        MyBase.OnFormClosing(e)
    End Sub

    Public Sub AddRecordedItem(ByVal _data As NameSpec)
        If RecordButton.Checked Then MacroList.Items.Add(_data.Serialize())
    End Sub

    Private Sub AddIntoUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUp.Click
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(MacroList, MoveDirection.Up)
    End Sub
    Private Sub AddIntoDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDown.Click
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(MacroList, MoveDirection.Down)
    End Sub

    Private Sub ButRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButRemove.Click
        For Each item As ListViewItem In MacroList.SelectedItems
            item.Remove()
        Next
    End Sub

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        ' An empty name falls back to the current date and time text, so a save never writes an
        ' unnamed value.
        If TB.TextLength = 0 Then TB.Text = Now.ToString
        ' Saving under an existing name overwrites that value, and the check below keeps the combo
        ' box free of a duplicate entry.
        cr_macroKey.SetValue(TB.Text, ListViewHelper.GetItemTexts(MacroList))
        If Not CbB.Items.Contains(TB.Text) Then CbB.Items.Add(TB.Text)
    End Sub

    ''' <summary>
    ''' The chosen macro's name goes to the name box, which Open and Add read; Delete takes the chosen entry.
    ''' </summary>
    Private Sub CbB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbB.SelectedIndexChanged
        TB.Text = CStr(CbB.SelectedItem)
    End Sub

    Private Sub ButDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDel.Click
        If CbB.SelectedIndex >= 0 Then
            cr_macroKey.DeleteValue(CbB.SelectedItem.ToString())
            ' The registry value goes first, then the combo entry by index, which relies on
            ' SelectedIndex not having changed in between.
            CbB.Items.RemoveAt(CbB.SelectedIndex)
        End If
    End Sub

    Private Sub ButOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOk.Click
        For Each item As ListViewItem In MacroList.Items
            ' Items are applied in their current list order, so moving them with Up and Down
            ' changes the order in which they run.
            DirectCast(Startup.GetApplication().MainForm, MainForm).ApplyMacroItem(NameSpec.Parse(item.Text))
        Next
    End Sub

    Private Sub ButLoad_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLoad.ButtonClick
        If TB.Text.Length = 0 Then Exit Sub
        ' Open replaces the list, whereas MIAdd below appends the stored entries after the
        ' existing ones.
        MacroList.Items.Clear()

        Dim proVal As String() = RegistryReader.GetValue(Of String())(cr_macroKey, TB.Text, Nothing)
        ' An unknown name yields Nothing, which leaves the list empty after the clear.
        If Not proVal Is Nothing Then Call VoChu(proVal)
    End Sub

    Private Sub MIAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MIAdd.Click
        If TB.Text.Length = 0 Then Exit Sub
        Dim proVal As String() = RegistryReader.GetValue(Of String())(cr_macroKey, TB.Text, Nothing)
        If Not proVal Is Nothing Then Call VoChu(proVal)
    End Sub

    Private Sub VoChu(ByVal _val As String())
        For Each item As String In _val
            MacroList.Items.Add(item)
        Next
    End Sub

    Private Sub ButRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRun.Click
        ' Unlike Ok, only the selected items are applied.
        For Each item As ListViewItem In MacroList.SelectedItems
            DirectCast(Startup.GetApplication().MainForm, MainForm).ApplyMacroItem(NameSpec.Parse(item.Text))
        Next
    End Sub

#Region "On Language Change"
    Private Sub BeforeLoad(ByVal str As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub AfterLoad(ByVal str As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function GetID() As String Implements IMenuVisitor.GetName
        Return "RenameFiles.MacroForm"
    End Function

#End Region

End Class
