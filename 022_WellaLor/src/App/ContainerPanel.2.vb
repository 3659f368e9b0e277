Imports System.IO
Imports Microsoft.Win32
Imports c

Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class ContainerPanel
    Inherits UserControl

    Implements IPolicy, IPanelHost

    Private Sub CheckAllEntries(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each item As ListViewItem In FileList.Items
            item.Checked = True
        Next
    End Sub
    Private Sub UncheckAllEntries(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each item As ListViewItem In FileList.Items
            item.Checked = False
        Next
    End Sub
    Private Sub LaunchSelectedEntry(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If FileList.SelectedItems.Count > 0 Then
            ' The path comes from the third column. Deletion uses the first column joined to the
            ' system directory instead.
            Process.Start(FileList.SelectedItems(0).SubItems(2).Text)
        End If
    End Sub
    Private Sub SendSelectedToShell(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This action needs exactly one selected item, while LaunchSelectedEntry takes the first
        ' of any selection.
        If FileList.SelectedItems.Count = 1 Then
            SettingFileActions.a(New String() {FileList.SelectedItems(0).SubItems(2).Text})
        End If
    End Sub
    Private Sub DeleteSelectedFiles(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If FileList.SelectedItems.Count = 0 Then Return
        If MessageBox.Show("!!!", "!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            For Each item_ As ListViewItem In FileList.SelectedItems
                ' The file is deleted from the system directory before its row is removed, so a
                ' failed delete leaves the row in the list.
                File.Delete(String.Concat(RegistryRedirector.SystemDirectoryPath, "\", item_.Text))
                item_.Remove()
            Next
        End If
    End Sub
    ''' <summary>
    ''' Each checkbox maps to one bit of a 26-bit mask, item N to bit N, and a checkbox is checked
    ''' when its bit is 0. Example: a stored value of 5 (binary 101) leaves items 0 and 2 unchecked
    ''' and all others checked.
    ''' </summary>
    Private Sub LoadCheckStates()
        Dim bin1 As String
        Try
            ' CInt throws when the stored value is not an integer, and the Catch then reads it as
            ' a byte array.
            Dim val = CInt(SystemHelper.Tweaks.buo.a())
            bin1 = Convert.ToString(val, 2).PadLeft(26, "0")
        Catch
            Dim bytes As Byte() = SystemHelper.Tweaks.buo.a()
            ' Bytes are taken as little-endian (byte 0 lowest) and written most significant first.
            ' Byte 3 supplies only the top 2 of the 26 digits.
            bin1 = Convert.ToString(bytes(3), 2).PadLeft(2, "0") + Convert.ToString(bytes(2), 2).PadLeft(8, "0") + Convert.ToString(bytes(1), 2).PadLeft(8, "0") + Convert.ToString(bytes(0), 2).PadLeft(8, "0")
        End Try
        For index As Integer = 0 To 25
            ' The string is most significant first, so bit N sits at position 25 - N.
            PrimaryList.Items(index).Checked = (bin1(25 - index) = "0")
        Next

        Dim bin2 As String
        Try
            Dim val = CInt(SystemHelper.Tweaks.bup.a())
            bin2 = Convert.ToString(val, 2).PadLeft(26, "0")
        Catch
            Dim bytes As Byte() = SystemHelper.Tweaks.bup.a()
            bin2 = Convert.ToString(bytes(3), 2).PadLeft(2, "0") + Convert.ToString(bytes(2), 2).PadLeft(8, "0") + Convert.ToString(bytes(1), 2).PadLeft(8, "0") + Convert.ToString(bytes(0), 2).PadLeft(8, "0")
        End Try
        For index As Integer = 0 To 25
            SecondaryList.Items(index).Checked = (bin2(25 - index) = "0")
        Next
    End Sub

    ''' <summary>
    ''' Inverse of LoadCheckStates: a checked item writes 0 and an unchecked item writes 1. All
    ''' checked gives 0, and none checked gives 67108863 (2^26 - 1).
    ''' </summary>
    Private Sub SaveDisallowChecks()
        Dim sb As New System.Text.StringBuilder
        ' Item 25 is appended first so that it becomes the highest bit of the binary string.
        For index As Integer = 25 To 0 Step -1
            If PrimaryList.Items(index).Checked Then
                sb = sb.Append("0")
            Else
                sb = sb.Append("1")
            End If
        Next

        SystemHelper.Tweaks.buo.a(CInt(Convert.ToInt32(sb.ToString(), 2)))
    End Sub
    Private Sub SaveRestrictChecks()
        Dim sb As New System.Text.StringBuilder
        For index As Integer = 25 To 0 Step -1
            If SecondaryList.Items(index).Checked Then
                sb = sb.Append("0")
            Else
                sb = sb.Append("1")
            End If
        Next

        SystemHelper.Tweaks.bup.a(CInt(Convert.ToInt32(sb.ToString(), 2)))
    End Sub
    Private Sub CheckAllPrimary(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each item As ListViewItem In PrimaryList.Items
            item.Checked = True
        Next
    End Sub
    Private Sub UncheckAllPrimary(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each item As ListViewItem In PrimaryList.Items
            item.Checked = False
        Next
    End Sub

    Private Sub InvertPrimary(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each item As ListViewItem In PrimaryList.Items
            item.Checked = Not item.Checked
        Next
    End Sub

    Private Sub CheckAllSecondary(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each item As ListViewItem In SecondaryList.Items
            item.Checked = True
        Next
    End Sub
    Private Sub UncheckAllSecondary(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each item As ListViewItem In SecondaryList.Items
            item.Checked = False
        Next
    End Sub

    Private Sub InvertSecondary(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each item As ListViewItem In SecondaryList.Items
            item.Checked = Not item.Checked
        Next
    End Sub

#Region "Black List"
    ''' <summary>
    ''' Both lists are cleared first so a reload does not duplicate entries. A missing key leaves
    ''' its list empty.
    ''' </summary>
    Private Sub LoadRunLists()
        DisallowRunList.Items.Clear()
        RestrictRunList.Items.Clear()

        Dim dis As RegistryKey = RegistryHelper.a(RegistryRedirector.PolicyExplorerKey & "\DisallowRun", False)
        If Not dis Is Nothing Then
            For Each vn As String In dis.GetValueNames()
                DisallowRunList.Items.Add(dis.GetValue(vn))
            Next
        End If

        Dim res As RegistryKey = RegistryHelper.a(RegistryRedirector.PolicyExplorerKey & "\RestrictRun", False)
        If Not res Is Nothing Then
            For Each vn As String In res.GetValueNames()
                RestrictRunList.Items.Add(res.GetValue(vn))
            Next
        End If
    End Sub

    Private Sub AddDisallowEntry(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DisallowRunList.Items.Add("").BeginEdit()
    End Sub
    Private Sub BrowseAndAddDisallowEntry(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If OpenDialog.ShowDialog() = DialogResult.OK Then
            ' Only the file name is kept and the folder path is dropped.
            DisallowRunList.Items.Add(Path.GetFileName(OpenDialog.FileName))
        End If
    End Sub

    Private Sub RenameDisallowEntry(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DisallowRunList.SelectedItems.Count > 0 Then
            DisallowRunList.SelectedItems(0).BeginEdit()
        End If
    End Sub
    Private Sub RemoveDisallowEntries(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each item_ As ListViewItem In DisallowRunList.SelectedItems
            item_.Remove()
        Next
    End Sub
    Private Sub BrowseAndAddRestrictEntry(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If OpenDialog.ShowDialog() = DialogResult.OK Then
            RestrictRunList.Items.Add(Path.GetFileName(OpenDialog.FileName))
        End If
    End Sub
    Private Sub SaveDisallowList()
        ' The whole key is deleted before rewriting, so entries removed from the list do not
        ' remain in the registry.
        RegistryRedirector.DeleteKeyByPath(RegistryRedirector.PolicyExplorerKey & "\DisallowRun")
        For Each item_ As ListViewItem In DisallowRunList.Items
            ' Each entry is written with its text as both the value name and the data. Duplicate
            ' texts therefore collapse into one value.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.PolicyExplorerKey & "\DisallowRun", item_.Text, item_.Text, False, Nothing)
        Next
    End Sub
    Private Sub AddRestrictEntry(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RestrictRunList.Items.Add("").BeginEdit()
    End Sub
    Private Sub RenameRestrictEntry(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RestrictRunList.SelectedItems.Count > 0 Then
            RestrictRunList.SelectedItems(0).BeginEdit()
        End If
    End Sub
    Private Sub RemoveRestrictEntries(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each item_ As ListViewItem In RestrictRunList.SelectedItems
            item_.Remove()
        Next
    End Sub
    Private Sub SaveRestrictList()
        RegistryRedirector.DeleteKeyByPath(RegistryRedirector.PolicyExplorerKey & "\RestrictRun")
        For Each item_ As ListViewItem In RestrictRunList.Items
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.PolicyExplorerKey & "\RestrictRun", item_.Text, item_.Text, False, Nothing)
        Next
    End Sub
#End Region

    Private Sub WriteValue(ByVal value As Boolean) Implements IPolicy.WriteValue
    End Sub

    Private Sub ChooseInstallPath(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If FolderBrowser.ShowDialog() = DialogResult.OK Then
            FolderBrowser.Text = FolderBrowser.FileName
        End If
    End Sub

    Private Sub LeavePanel(ByVal state As PanelState) Implements IPanelHost.b
    End Sub

    Private Sub EnterPanel(ByVal state As PanelState) Implements IPanelHost.a
    End Sub

    Private Function GetPanelName() As String Implements IPanelHost.a
        Return "WellaLor.PanelSecurity"
    End Function

End Class
End Namespace
