' Lets the user pick and store a hot-tracking color, restore stored colors to fixed values, open
' the Windows Folder Options panel and browse for a folder into a text field. It also answers the
' options-page and activation calls, where only the page name does anything.
Partial Friend NotInheritable Class ComponentHostControl
    Inherits System.Windows.Forms.UserControl
    Implements IActivatable, IOptionsPage

#Region "Hot tracking color"
    Private Sub PickColor()
        If RootKeyDialog.ShowDialog() = DialogResult.OK Then
            Dim lorD As Color = RootKeyDialog.Color
            ' The color is saved as decimal red, green and blue joined by single spaces; for
            ' example, pure red becomes "255 0 0", and alpha is dropped.
            AppSettings.HardwareTweaks.HotTrackingColor.WriteHotTrackingColor(String.Join(" ", CStr(lorD.R), CStr(lorD.G), CStr(lorD.B)))
            ' The swatch changes only after the write, and not at all if the dialog is cancelled.
            CustomRootKeyBox.BackColor = lorD
        End If
    End Sub
#End Region
#Region "Default colors"
    Private Sub ApplyDefaults()
        AppSettings.HardwareTweaks.CompressedColor.WriteColor(16711680)
        AppSettings.HardwareTweaks.EncryptedColor.WriteColor(32832)
        AppSettings.HardwareTweaks.HotTrackingColor.WriteHotTrackingColor("0 0 128")
        ' LoadColors runs after all three writes, so it reads the values just stored.
        LoadColors()
    End Sub

#End Region
#Region "Browsers"
    Private Sub OpenControlFolders(ByVal sender As System.Object, ByVal e As EventArgs)
        ' Passing "folders" to control.exe opens the Folder Options dialog.
        Process.Start("control.exe", "folders")
    End Sub

    Private Sub BrowseFolder(ByVal sender As Object, ByVal e As EventArgs)
        If DirectoryBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            ExplorerBrowserPadTextField.Text = DirectoryBrowser.SelectedPath
        End If
    End Sub
#End Region

#Region "Interface members"
    ''' <summary>
    ''' This member and both state members have empty bodies, so activation and PanelState calls
    ''' have no effect.
    ''' </summary>
    Private Sub IActivatable_SetActive(ByVal active As Boolean) Implements IActivatable.SetActive
    End Sub

    Private Sub IOptionsPage_SaveState(ByVal state As PanelState) Implements IOptionsPage.SaveState
    End Sub

    Private Sub IOptionsPage_LoadState(ByVal state As PanelState) Implements IOptionsPage.LoadState
    End Sub

    Private Function IOptionsPage_GetPageName() As String Implements IOptionsPage.GetPageName
        Return "WellaLor.PanelExplorer"
    End Function
#End Region

End Class
