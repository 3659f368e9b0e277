''' <summary>
''' Shows the current substituted drives and lets the user map a free drive letter to a folder,
''' remove or clear mappings, open them, and save or load the list in the settings registry key.
''' Refresh_Drives rebuilds the free-letter combo box and the list view from DriveLetters and
''' SubstCommand, while AddDrive and DeleteVDrive update both in step, one drive at a time. Each
''' list item keeps its drive string such as "X:" in Tag and its folder in the second column, and
''' saving, loading, removing and browsing all read that layout. The _OK flag stops the
''' constructor's initial LoadAtLogOn display from being written back to settings.
''' </summary>
Friend NotInheritable Class MainForm
    Implements IMenuVisitor

#Region "Init"
    Sub New()
        InitializeComponent()

        Me.TSB1.ApplyImages()
        Me.TSB1.ApplyTexts()

        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        Me.LV.ContextMenuStrip = New ContextMenuBuilder().Build(Me.TS2)

        With Program.GetContext.Settings 'initial option
            TSMIAutoChooseDrive.Checked = RegistryHelper.GetValue(.Key, "AutoChooseDrive", False)
            ' Raised so the CheckedChanged handler skips writing the value it is only being shown.
            _OK = True
            TSMILoadAtLogon.Checked = .LoadAtLogOn
            _OK = False
        End With
        Refresh_Drives()
        ' init active drives: after the list is filled, which selects its first letter
        If Program.GetContext.CommandLine.Length > 0 Then
            ' The first argument replaces the combo text, so it becomes the drive that TSBAdd
            ' passes to AddDrive.
            Me.TSCBDrive.Text = Program.GetContext.CommandLine(0)
        End If
    End Sub
    ''' <summary>
    ''' True only while the constructor sets TSMILoadAtLogon; see TSMILoadAtLogon_CheckedChanged.
    ''' </summary>
    Private _OK As Boolean
    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' Stored on close and read back by the constructor and by Program.Main at logon.
        Program.GetContext.Settings.Key.SetValue("AutoChooseDrive", TSMIAutoChooseDrive.Checked)
        MyBase.OnFormClosed(e)
    End Sub
#End Region

#Region "Form"
    Private Sub GUIHandleForm_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragEnter
        ' Only file-drop data is accepted; the Move effect only changes the cursor, because the
        ' drop just reads a path.
        If e.Data.GetDataPresent(DataFormats.FileDrop, True) = True Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub
    Private Sub GUIHandleForm_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragDrop
        Dim pathList As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' Only the first dropped path is used, and it is taken only if it is a directory.
        Dim folder As String = pathList(0)
        If IO.Directory.Exists(folder) Then
            Me.TSTBPath.Text = folder
        End If
    End Sub
#End Region

#Region "Drive"
    Private Sub Refresh_Drives()
        'Get all drives
        Me.TSCBDrive.Items.Clear()
        Me.LV.Items.Clear()
        For Each c As Char In DriveLetters.GetAvailable
            Me.TSCBDrive.Items.Add(c & ":")
        Next
        For Each item As String In DriveLetters.GetUsed
            Dim Drive As String = item & ":"
            Dim path As String = Nothing
            ' Used letters that SubstCommand cannot resolve to a folder are left out of the list.
            If SubstCommand.TryGetPath(Drive, path) Then
                AddVirtualDrive(Drive, path)
            End If
        Next

        Me.TSCBDrive.SelectedIndex = 0

    End Sub
    Private Sub AddDrive(ByVal Drive As String, ByVal Path As String)
        SubstCommand.Add(Drive, Path, True)
        ' The UI changes only if the mapping exists afterwards, so a failed subst leaves the combo
        ' and list untouched.
        If SubstCommand.Exists(Drive) Then
            TSCBDrive.Items.Remove(Drive)
            TSCBDrive.SelectedIndex = 0
            AddVirtualDrive(Drive, Path)
        End If
    End Sub
    Private Sub AddVirtualDrive(ByVal Drive As String, ByVal path As String)
        Dim d As New DriveItem(Drive)
        Dim subi As ListViewItem = Me.LV.Items.Add(d.Caption)
        subi.SubItems.Add(path)

        Me.ImageList1.Images.Add(Drive, d.GetIcon(False)) 'imagekey
        subi.ImageKey = Drive
        ' The drive string, e.g. "X:", is what removal, browsing and saving read back.
        subi.Tag = Drive
    End Sub
#End Region

    Private Sub TSBRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSBRefresh.Click
        Refresh_Drives()
    End Sub
    Private Sub TSBSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSBSelect.Click
        If Me.Fbrw.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.TSTBPath.Text = Me.Fbrw.SelectedPath
        End If
    End Sub
    Private Sub TSBAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSBAdd.Click
        If Me.TSTBPath.Text.Length > 0 Then
            AddDrive(Me.TSCBDrive.Text, Me.TSTBPath.Text)
        End If
    End Sub
    Private Sub TSBRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSBRemove.Click
        DeleteVDrive(Me.LV.SelectedItems)
    End Sub
    Private Sub TSBClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSBClear.Click
        DeleteVDrive(Me.LV.Items)
    End Sub
    Private Sub DeleteVDrive(ByVal items As IEnumerable)
        Dim drive As String
        ' Copied to an array first, because lvi.Remove inside the loop would change the collection
        ' being iterated.
        For Each lvi As ListViewItem In items.Cast(Of ListViewItem).ToArray()
            drive = CStr(lvi.Tag)
            SubstCommand.Remove(drive, True)
            ' Removal counts as done only when the drive root no longer exists; otherwise the item
            ' stays listed.
            If Not IO.Directory.Exists(drive) Then
                Me.TSCBDrive.Items.Add(drive)
                lvi.Remove()
            End If
        Next
    End Sub

    Private Sub OpenWinToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSBBrowseDrive.Click
        For Each lvi As ListViewItem In Me.LV.SelectedItems
            Process.Start(CStr(lvi.Tag))
        Next
    End Sub

    Private Sub TSBGoToFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSBGoToFolder.Click
        ' Column 1 holds the mapped folder, so this opens the target folders, not the drive
        ' letters.
        For Each drive As String In ListViewHelper.GetColumnValues(LV, ListViewScope.Selected, 1)
            FileOpener.Open(New String() {drive})
        Next

    End Sub

    Private Sub TSBSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSBSave.Click
        Dim s(LV.Items.Count - 1) As String
        For i As Integer = 0 To s.Length - 1
            ' Drive and folder are joined with no separator: "X:" and "C:\Data" give "X:C:\Data",
            ' which TSBLoad splits at the fixed two-character prefix.
            s(i) = CStr(LV.Items(i).Tag) & LV.Items(i).SubItems(1).Text
        Next
        Program.GetContext.Settings.Key.SetValue("VirtualDrives", s)
    End Sub

    Private Sub TSBLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSBLoad.ButtonClick
        Dim s() As String = RegistryHelper.GetValue(Program.GetContext.Settings.Key, "VirtualDrives", New String() {})
        If s.Length = 0 Then Exit Sub
        Dim auto As Boolean = TSMIAutoChooseDrive.Checked
        Dim availableIdx As List(Of String) = If(auto, New List(Of String), Nothing)
        For Each item As String In s
            ' "X:C:\Data" splits into "X:" and "C:\Data".
            Dim Drive As String = item.Substring(0, 2)
            Dim path As String = item.Substring(2)
            ' A taken letter drops its folder unless auto-choose is on, in which case the folder
            ' is queued for a free letter.
            If IO.Directory.Exists(Drive) Then 'item already assigned
                If auto Then availableIdx.Add(path)
            Else
                AddDrive(Drive, path)
            End If
        Next
        If auto AndAlso availableIdx.Count > 0 Then
            ' Read after the direct adds, so letters they took are excluded; queued folders get
            ' free letters in array order.
            Dim letters As Char() = DriveLetters.GetAvailable
            For i As Integer = 0 To availableIdx.Count - 1
                AddDrive(letters(i) & ":", availableIdx(i))
            Next
        End If
        ' Rebuilds the view from the final system state after all adds.
        Refresh_Drives()
    End Sub

    Private Sub TSMILoadAtLogon_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TSMILoadAtLogon.CheckedChanged
        ' Only user-made changes reach settings; the constructor's initial set is skipped via _OK.
        If Not _OK Then Program.GetContext.Settings.LoadAtLogOn = Me.TSMILoadAtLogon.Checked
    End Sub

    Private Sub SaveSession(ByVal args As ConfigNode) Implements IMenuVisitor.Leave
    End Sub
    Private Sub LoadSession(ByVal args As ConfigNode) Implements IMenuVisitor.Visit
    End Sub
    ''' <summary>
    ''' Returns a fixed name for IMenuVisitor; Visit and Leave above do nothing.
    ''' </summary>
    Private Function GetIdentity() As String Implements IMenuVisitor.GetName
        Return "SubstGUI.MainForm"
    End Function

End Class
