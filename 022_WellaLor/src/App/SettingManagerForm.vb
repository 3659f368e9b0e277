' Manages backups of the application's tweak settings as XML files in a SettingBackup folder under
' the app folder. The list shows each backup with the Time, Comment, Version and Count attributes
' read from its first node. Saving goes through SystemHelper.Tweaks.Save and then rebuilds the
' list. Restoring, either from a list entry or from a browsed file, asks for confirmation, runs
' through a ConfirmedTask, and applies all tweaks only if loading succeeded. File paths are
' rebuilt from the folder plus the item text, so item text must equal the file name without
' extension.
Imports System.IO
Imports System.Xml
Imports c
Imports c.c
Imports Localization

Namespace App
Partial Friend NotInheritable Class SettingManagerForm
    Inherits FormBase
    Implements IPanelHost

    ''' <summary>
    ''' Backup folder shared by every handler; it is created only when saving, so listing and
    ''' deleting tolerate its absence.
    ''' </summary>
    Private folderbackup As String = AppPaths.AppFolder & "\SettingBackup"

    Public Sub New()
        InitializeComponent()
        LV.FitColumn()
        LV.ShowSort()
        HelpRegistry.Register(Me) : HelpRegistry.Attach(Me)
    End Sub
    Private Sub SettingManagerForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
           LoadSetting()
        Catch ex As Exception
            Messagebox.Show(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Clears the list before refilling it, so calling it after each save adds no duplicate rows;
    ''' the name box gets the version text as a default backup name.
    ''' </summary>
    Private Sub LoadSetting()
        Tb_name.Text = ControlBinder.GetVersionText(True)
        LV.Items.Clear()
        If Directory.Exists(folderbackup) Then
            For Each Path As String In Directory.GetFiles(folderbackup, "*.xml")
                ' Default.AllUser.xml is skipped while Default.xml appears as Default; deletion
                ' removes both files of such a pair.
                If Path.EndsWith(".alluser.xml", StringComparison.CurrentCultureIgnoreCase) Then Continue For
                'Ko load setting của tất cả các users
                Dim Name As String = System.IO.Path.GetFileNameWithoutExtension(Path)
                Dim LI As ListViewItem = LV.Items.Add(Name)
                'load def
                Dim XmlSetting As New XmlDocument
                ' With no resolver, external references in a backup file are not fetched while its
                ' header is read.
                XmlSetting.XmlResolver = Nothing
                XmlSetting.Load(Path)
                ' If any of the four attributes is absent, reading its Value throws; the Load
                ' handler then reports the error, and the rows added so far stay in the list.
                Dim DefineNode As XmlNode = XmlSetting.ChildNodes(0)
                LI.SubItems.Add(DefineNode.Attributes.Item("Time").Value)
                LI.SubItems.Add(DefineNode.Attributes.Item("Comment").Value)
                LI.SubItems.Add(DefineNode.Attributes.Item("Version").Value)
                LI.SubItems.Add(DefineNode.Attributes.Item("Count").Value)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Saves under the name in Tb_name, then reloads the list even if saving failed.
    ''' </summary>
    Private Sub Lv_Saveaspath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Lv_Saveaspath.Click
        If Not Directory.Exists(folderbackup) Then
            Directory.CreateDirectory(folderbackup)
        End If
        Try
            ' The flag is reset in Finally, so an exception in Save cannot leave it switched on.
            RegistryRedirector.DisableExpandStrings = True : Savebackupsetting(Tb_name.Text, TBnote.Text)
        Catch ex As Exception
            Messagebox.Show(ex.ToString)
        Finally
            RegistryRedirector.DisableExpandStrings = False
        End Try
        Try
            LoadSetting()
        Catch ex As Exception
            Messagebox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Errors are caught per item, so one failed delete does not stop the rest; a row is removed
    ''' only after both of its deletes succeed.
    ''' </summary>
    Private Sub Lv_del_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Lv_del.Click
        Dim path As String
        For Each LI As ListViewItem In LV.SelectedItems
            Try
                path = folderbackup + "\" + LI.Text + ".xml"
                If File.Exists(path) Then File.Delete(path)
                path = folderbackup + "\" + LI.Text + ".AllUser.xml"
                If File.Exists(path) Then File.Delete(path)
                LI.Remove()
            Catch ex As Exception
                Messagebox.Show(ex.Message)
            End Try
        Next
    End Sub
    Private Sub Savebackupsetting(ByVal filename As String, ByVal note As String)
        RegistryRedirector.DisableExpandStrings = True
        SystemHelper.Tweaks.Save(folderbackup + "\" + filename + ".xml", note)
        RegistryRedirector.DisableExpandStrings = False
    End Sub


    Private Sub ButView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButView.Click
        If LV.SelectedItems.Count = 1 Then System.Diagnostics.Process.Start(folderbackup + "\" + LV.SelectedItems(0).Text + ".xml")
    End Sub


    Private Sub ButExplr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButExplr.Click
        If LV.SelectedItems.Count = 1 Then
            ' OpenDirAndSelectFile takes an array, so the single path is wrapped in a one-element
            ' array.
            Dim path(0) As String
            path(0) = folderbackup + "\" + LV.SelectedItems(0).Text + ".xml"
            SettingFileActions.OpenDirAndSelectFile(path)
        End If
    End Sub
    Private Sub But_BrowsePath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButBrowsePath.Click
        If Dlg_BrowseBackupFile.ShowDialog = Windows.Forms.DialogResult.OK Then TB_BackuPath.Text = Dlg_BrowseBackupFile.FileName
    End Sub
    Private Sub But_LoadBackupPath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Lv_loadbkup.Click
        If LV.SelectedItems.Count = 1 Then
            ' Button2 makes Cancel the default button, so pressing Enter does not start a restore.
            If messagebox.Show(AppPaths.Messages()(4), "?", MessageBoxButtons.OKCancel, messageboxicon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                Dim n As New ConfirmedTask
                n.AddMyDelegate(AddressOf loadsetting_onclick)
                n.CallMyDelegate()
            End If
        End If
    End Sub
    Private Sub But_Loadfrompath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Lv_saveasname.Click
        SystemHelper.ResourceCache.Clear()
        'Kiểm tra xem đường dẫn có đúng ko
        Dim path As String = TB_BackuPath.Text
        ' SetError index 0 marks an empty path and index 1 a missing file; either one ends the
        ' handler before the prompt appears.
        If path.Length = 0 Then
            SystemHelper.ResourceCache.SetError(TB_BackuPath, 0) : Exit Sub
        End If
        If Not File.Exists(path) Then
            SystemHelper.ResourceCache.SetError(TB_BackuPath, 1) : Exit Sub
        End If
        If Messagebox.Show(AppPaths.Messages()(4), "?", MessageBoxButtons.OKCancel, messageboxicon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
            Dim n As New ConfirmedTask
            n.AddMyDelegate(AddressOf loadsetting2_onclick)
            n.CallMyDelegate()
        End If
    End Sub
    ''' <summary>
    ''' Reads the first selected item, relying on the caller having checked that exactly one row is
    ''' selected.
    ''' </summary>
    Private Sub loadsetting_onclick()
        Dim selectedtext As String = LV.SelectedItems(0).Text
        Try
            SystemHelper.Tweaks.Load(folderbackup + "\" + selectedtext + ".xml")
        Catch ex As Exception
            SystemHelper.ShowError(ex)
            Exit Sub
        End Try
        ' This runs after the Try, only when Load has not thrown.
        SystemHelper.Tweaks.ApplyAll()
    End Sub
    ''' <summary>
    ''' Same restore as for a list entry, but from the browsed path; a load failure shows only the
    ''' exception message.
    ''' </summary>
    Private Sub loadsetting2_onclick()
        Dim path As String = TB_BackuPath.Text

        Try
            SystemHelper.Tweaks.Load(path)
        Catch ex As Exception
            Messagebox.Show(ex.Message)
            Exit Sub
        End Try
        SystemHelper.Tweaks.ApplyAll()

    End Sub

    ''' <summary>
    ''' Builds LbSave's help text from the Name and Comment texts, with a blank line between them.
    ''' </summary>
    Private Sub My_ApplyControlComment(ByVal F As PanelState) Implements IPanelHost.ApplyControlComment
        HelpRegistry.SetText(LbSave, String.Concat(Environment.NewLine, Environment.NewLine), New CommonText() {CommonText.Name, CommonText.Comment})
    End Sub

    Private Sub My_CreateControlComment(ByVal F As PanelState) Implements IPanelHost.CreateControlComment
    End Sub

    Private Function My_UniqueName() As String Implements IPanelHost.UniqueName
        Return "WellaLor.SettingManagerForm"
    End Function
End Class
End Namespace
