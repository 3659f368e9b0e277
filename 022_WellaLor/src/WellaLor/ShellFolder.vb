' Lists the per-user shell folder values under the explorer key as name and path rows. The user
' can relocate one by copying or moving its directory to a chosen path, and the new path is then
' written back to the registry. The key opened on load stays open, is reused by the OK handler for
' the write, and is closed when the form closes.
Imports Microsoft.Win32
Namespace WellaLor
Public Class ShellFolder
    Public key As RegistryKey
    Private Sub ShellFolder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LV.Items.Clear()
        key = openkey(explorer & "\User Shell Folders")
        Dim valueName As String
        For Each valueName In key.GetValueNames
            ' Each value name becomes a row with its data in the second column, which the copy,
            ' move and path-label click all read.
            LV.Items.Add(valueName).SubItems.Add(key.GetValue(valueName))
        Next
        Lbname.Text = LV.Columns(0).Text & " : "
        Lbpath.Text = LV.Columns(1).Text & " : "

    End Sub

    Private Sub Butsl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsl.Click
        If Main.FBD.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TBpath.Text = Main.FBD.SelectedPath
        End If
    End Sub

    Private Sub Butok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butok.Click
        ' The click does nothing unless there is both a target path and a selected row.
        If TBpath.Text <> "" AndAlso LV.SelectedItems.Count > 0 Then
            Dim path As String = LV.SelectedItems(0).SubItems(1).Text
            Try
                ' Overwrite is true, so files already at the target are replaced.
                If RBcopy.Checked Then My.Computer.FileSystem.CopyDirectory(path, TBpath.Text, True)
                If RBmove.Checked Then My.Computer.FileSystem.MoveDirectory(path, TBpath.Text, True)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' Returning here leaves the row and the registry value unchanged when the copy or
                ' move fails.
                Exit Sub
            End Try
            LV.SelectedItems(0).SubItems(1).Text = TBpath.Text
            ' The registry is written only after the file operation succeeds, under the selected
            ' row's value name.
            key.SetValue(LV.SelectedItems(0).Text, TBpath.Text)
        End If
    End Sub

    ''' <summary>
    ''' This also fires for the item losing selection; when nothing stays selected the labels fall
    ''' back to the column captions.
    ''' </summary>
    Private Sub LV_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles LV.ItemSelectionChanged
        If e.IsSelected Then
            Lbname.Text = LV.Columns(0).Text & " : " & e.Item.Text
            Lbpath.Text = LV.Columns(1).Text & " : " & e.Item.SubItems(1).Text
        ElseIf LV.SelectedItems.Count = 0 Then
            Lbname.Text = LV.Columns(0).Text & " : "
            Lbpath.Text = LV.Columns(1).Text & " : "
        End If
    End Sub

    Private Sub Lbpath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbpath.Click
        If LV.SelectedItems.Count > 0 Then
            ' Starting a folder path opens it in the shell.
            Process.Start(LV.SelectedItems(0).SubItems(1).Text)
        End If
    End Sub

    Private Sub ShellFolder_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If key IsNot Nothing Then
            key.Close()
            key = Nothing
        End If
    End Sub
End Class
End Namespace
