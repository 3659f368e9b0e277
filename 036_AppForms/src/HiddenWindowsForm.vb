' Lists the windows held in ShellWindow._openWindows in a list view, showing each window's text,
' the file path of its owning process and its icon. From the list, the user can restore a window
' or open its system menu. Each item's Tag holds its WindowInfo, and each icon is stored in IL
' under the window handle's text, which the item uses as its ImageKey. The toolbar buttons act on
' the single selected item, and mouse clicks act on the item under the pointer.
Partial Friend NotInheritable Class HiddenWindowsForm
    Inherits BaseForm

    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Closing is cancelled and the form only hidden, so the same instance can be shown again and
    ''' keeps its list; an application exit or Windows shutdown closes it.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        If e.CloseReason = CloseReason.ApplicationExitCall OrElse e.CloseReason = CloseReason.WindowsShutDown Then Return
        e.Cancel = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Rebuilds the list on each call. Items are cleared, but images already in IL are kept, so a
    ''' handle seen before still finds its icon by key.
    ''' </summary>
    Public Sub RefreshProcessList()
        LV.Items.Clear()
        Dim LII As ListViewItem
        For Each i As WindowInfo In ShellWindow._openWindows
            LII = LV.Items.Add(i.Text)
            ' The path is the main module of the process found by the window's process id.
            LII.SubItems.Add(Process.GetProcessById(i.ProcessId).MainModule.FileName)
            LII.ImageKey = i.Handle.ToString
            ' A window without an icon shows none.
            Using p = i.GetIcon(True)
                If p IsNot Nothing Then IL.Images.Add(i.Handle.ToString, p.ToBitmap)
            End Using
            ' Show and ShowSysMenu read the WindowInfo back from this Tag.
            LII.Tag = i
        Next
    End Sub

    Private Sub TSBRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBRefresh.Click
        RefreshProcessList()
    End Sub

    Private Sub ShowWindowClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBShowWindow.Click
        ' The button does nothing unless exactly one item is selected.
        If Me.LV.SelectedItems.Count = 1 Then _
            Me.Show(Me.LV.SelectedItems(0))
    End Sub

    Private Sub SysMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBShowWindowSytemMenu.Click
        If Me.LV.SelectedItems.Count = 1 Then _
            Me.ShowSysMenu(Me.LV.SelectedItems(0))
    End Sub

    Private Sub LVMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim LII As ListViewItem = LV.GetItemAt(e.X, e.Y)
            If LII IsNot Nothing Then _
                Me.Show(LII)
        End If
    End Sub

    Private Sub LVMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV.MouseClick
        ' Right clicks on empty space, where GetItemAt returns Nothing, are ignored.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim LII As ListViewItem = LV.GetItemAt(e.X, e.Y)
            If LII IsNot Nothing Then _
                Me.ShowSysMenu(LII)
        End If
    End Sub

    ''' <summary>
    ''' Top-level windows leave the list once restored; others stay listed.
    ''' </summary>
    Private Sub Show(ByVal LII As ListViewItem)
        Dim w As WindowInfo = CType(LII.Tag, WindowInfo)
        w.RestoreWindow()
        If w.IsTopLevel Then _
            LII.Remove()
    End Sub

    Private Sub ShowSysMenu(ByVal LII As ListViewItem)
        Dim w As WindowInfo = CType(LII.Tag, WindowInfo)
        ' Nothing is shown if ShellWindow.ActiveWindows has no window for this handle; otherwise
        ' the menu opens with this form's handle as owner.
        Dim tw As ShellWindow = ShellWindow.ActiveWindows.GetWindow(w.Handle)
        If tw IsNot Nothing Then _
            tw.ShowContextMenu(Me.Handle)
    End Sub
End Class
