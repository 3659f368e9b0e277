' Shows the registry hives that are currently loaded, saves the checked ones into a time-named
' backup folder listed by an .RTbak index file, and puts saved or imported hive files back through
' RegistryHelper.ReplaceKey. The constructor registers the form's strings and visitor, then fills
' three list views: LV from the LoadedHive entries, LVrestore from the .RTbak files in
' BMdirectory, and LVcustom as clones of LV's rows. Buttons start the one BackgroundWorker with a
' Job value, and Work sends it to one of four routines that push control updates back through
' Invoke. The tp flag tells LV.ItemCheck that a check change comes from code, so it must not
' switch the form into custom selection.
Imports Microsoft.Win32
Friend NotInheritable Class MainForm
    Implements IMenuVisitor
#Region "Public Functions"
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        PPGB.LoadTexts()
        ' The strings in re are used by index: 0 before a backup or export, 1 to 5 as progress
        ' text with a {0} placeholder, 3 and 6 and 8 when a job ends, and 7 for the question about
        ' moving existing backups.
        FormRegistry.RegisterStrings(re, "RegistryBackup.Strings")
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        ' The box only shows the stored directory; the new value is written back only when
        ' Butdirok is clicked.
        TBdir.Text = BMdirectory
        ' If enabling either privilege throws, only a message is shown and the form still loads.
        Try
            ListViewHelper.EnablePrivilege("SeRestorePrivilege")
            ListViewHelper.EnablePrivilege("SeBackupPrivilege")
        Catch ex As Exception
            MessageBox.Show("You don't have required privilege to use this program , make sure that you run this program as a member of administrator group", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Entries must be filled before LoadList, and LoadTool clones LV's rows, so LoadTool has
        ' to run after LoadList.
        Entries = LoadedHive.GetLoadedHives()
        LoadList()
        ' Checking RBfull raises RBf_CheckedChanged, which checks every row of LV.
        Me.RBfull.Checked = True
        LoadBmList()
        LoadTool()
    End Sub
#End Region
#Region "MainForm"
    ''' <summary>
    ''' Read from the registry on every access. When no value is stored, it falls back to the
    ''' suite's data folder + "\RegistryBackup".
    ''' </summary>
    Property BMdirectory() As String
        Get
            Dim bm As String
            ' Each read goes to the registry, so a change made through the setter shows up on the
            ' next access.
            bm = RegistryHelper.GetValueOrDefault(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor", "RegistryBackup", AppDataPaths.DataFolder + "\RegistryBackup")
            Return bm
        End Get
        Set(ByVal value As String)
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor", "RegistryBackup", value)
        End Set
    End Property
    Dim re As String() = New String() {"Bạn nên đóng tất cả các chương trình khác trước khi tiếp tục", "Đang sao lưu tập tin" + vbNewLine + "{0}", _
                          "Đang nén tập tin" + vbNewLine + "{0}", "Xong rồi , kích thước toàn bộ là {0} KB", _
                          "Đang giải nén tập tin" + vbNewLine + "{0}", "Đang sao chép tập tin" + vbNewLine + "{0}", _
                          "Xong rồi , bạn cần khởi động lại", "Thư mục hiện tại có chứa tập tin sao lưu" + vbNewLine + "Bạn có muốn chuyển nó đến thư mục mới không ?", _
                          "Xong rồi"}
    ''' <summary>
    ''' A single worker runs all four jobs; every start is guarded by IsBusy, so only one job runs
    ''' at a time.
    ''' </summary>
    Private WithEvents BG As New System.ComponentModel.BackgroundWorker
    Dim Entries As LoadedHive()
    Sub LoadList()
        ' Setting lvi.Checked below raises LV.ItemCheck; tp stays True so that handler leaves the
        ' mode radio buttons alone.
        tp = True
        For Each r As LoadedHive In Entries
            Dim lvi As ListViewItem = LV.Items.Add(r.HiveName)
            lvi.SubItems.Add(r.FilePath)
            lvi.Checked = r.FileExists
            ' The size column is whole kilobytes by integer division, e.g. 5000 bytes gives 4.
            lvi.SubItems.Add(r.FileSize \ 1024)
            If r.FileExists = False Then lvi.ForeColor = Color.Red
            lvi.SubItems.Add("")
            lvi.SubItems.Add("")
            ' Each row keeps its LoadedHive in Tag; column 0 holds the hive name and column 1 its
            ' file path.
            lvi.Tag = r
        Next
        tp = False
    End Sub
    Sub LoadBmList()
        LVrestore.Items.Clear()
        If IO.Directory.Exists(BMdirectory) Then
            ' Each index file's first three lines are the date, the description and the
            ' compression flag, in the order DoBackup writes them.
            For Each dir As String In IO.Directory.GetFiles(BMdirectory, "*.RTbak", IO.SearchOption.TopDirectoryOnly)
                Dim reader As IO.StreamReader = IO.File.OpenText(dir)
                Dim lvi As ListViewItem
                ' The row text is the lowercased file name without the extension, e.g. "Abc.RTbak"
                ' gives "abc", and it is used as the name of the matching backup folder.
                lvi = LVrestore.Items.Add(IO.Path.GetFileName(dir).ToLower.Replace(".rtbak", ""))
                lvi.SubItems.Add(reader.ReadLine)
                lvi.SubItems.Add(reader.ReadLine)
                lvi.SubItems.Add(reader.ReadLine)
                reader.Close()
                ' A row turns red when the folder of backed-up hive files with the same name is
                ' gone.
                If IO.Directory.Exists(BMdirectory + "\" + lvi.Text) = False Then lvi.ForeColor = Color.Red
            Next
        End If
    End Sub
    Sub LoadTool()
        For Each lvi As ListViewItem In LV.Items
            ' Clones carry the subitems too, so LVcustom rows also hold the hive file path in
            ' column 1.
            LVcustom.Items.Add(lvi.Clone)
        Next
    End Sub
    Private Sub ButtonSelectDirRB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSelectFolder.Click
        Dim dialog As Windows.Forms.DialogResult = FoDB.ShowDialog
        If dialog <> Windows.Forms.DialogResult.Cancel Then
            TBdir.Text = FoDB.SelectedPath
        End If
    End Sub

    Private Sub RBf_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBfull.CheckedChanged
        tp = True
        ' Only checking RBfull changes LV; when it is cleared, the current checks stay as they
        ' are.
        If RBfull.Checked Then ListViewHelper.CheckAll(LV)
        tp = False
    End Sub

    Private Sub ButtonSetDirRB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdirok.Click
        Dim L As String = TBdir.Text
        ' The compare ignores case, so changing only the case of the path does nothing.
        If String.Compare(L, Me.BMdirectory, True) <> 0 Then
            ' When the old directory holds backups, the user may move each .RTbak file and its
            ' folder of the same name to the new place; MoveDirectory is called with overwrite
            ' set.
            If IO.Directory.Exists(Me.BMdirectory) AndAlso IO.Directory.GetFiles(Me.BMdirectory, "*.RTbak").Length > 0 Then
                Dim dialog As Windows.Forms.DialogResult = MessageBox.Show(re(7), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If dialog = Windows.Forms.DialogResult.Yes Then
                    Dim FO As String
                    For Each rsbkO As String In IO.Directory.GetFiles(Me.BMdirectory, "*.RTbak")
                        FO = IO.Path.GetFileName(rsbkO)
                        IO.File.Move(rsbkO, L + "\" + FO)
                        FO = IO.Path.GetFileNameWithoutExtension(rsbkO)
                        FileIO.FileSystem.MoveDirectory(Me.BMdirectory + "\" + FO, L + "\" + FO, True)
                    Next
                End If
            End If
            ' The new directory is stored whether or not the backups were moved.
            Me.BMdirectory = L
            LoadBmList()
        End If
    End Sub

    Private Sub LVf_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles LV.ItemCheck
        ' Any check the user changes by hand in LV selects custom mode.
        If tp = False Then
            Me.RBcustom.Checked = True
        End If
    End Sub

    Dim tp As Boolean
    Private Sub ButtonBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butbackup.Click
        ' A backup needs at least one checked hive and an OK on the warning message.
        If Me.LV.CheckedItems.Count > 0 Then
            If MessageBox.Show(re(0), "", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                If Not Me.BG.IsBusy Then
                    Me.BG.RunWorkerAsync(Job.Backup)
                End If
            End If
        End If
    End Sub

#End Region
#Region "Tab2"
    Private Sub LVr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVrestore.SelectedIndexChanged
        LVfile.Items.Clear()
        If LVrestore.SelectedItems.Count > 0 Then
            ' The three header lines of the index are skipped; every later line describes one
            ' saved hive.
            Dim reader As IO.StreamReader = IO.File.OpenText(BMdirectory + "\" + LVrestore.SelectedItems(0).Text + ".RTbak")
            reader.ReadLine()
            reader.ReadLine()
            reader.ReadLine()
            Dim IC As Boolean = CBool(LVrestore.SelectedItems(0).SubItems(3).Text)
            Dim Rs As String
            While reader.EndOfStream = False
                Dim temp As String = reader.ReadLine
                ' Lines have the form name=registry path=relative file, split at the first and the
                ' last "=". For "H=p=\F\1_x" firstEquals is 1 and lastEquals is 3, so Rs gets
                ' length 1, i.e. "p", and Sp is BMdirectory + "\F\1_x".
                Dim firstEquals As Integer = temp.IndexOf("=")
                Dim lastEquals As Integer = temp.LastIndexOf("=")
                Dim name As String = temp.Substring(0, firstEquals)
                Rs = temp.Substring(firstEquals + 1, (lastEquals - firstEquals) - 1)
                Dim Sp As String = BMdirectory + temp.Substring(lastEquals + 1)
                Dim lvi As ListViewItem = LVfile.Items.Add(name)
                lvi.SubItems.Add(Rs)
                lvi.SubItems.Add(Sp)
                ' Only entries whose saved file still exists start checked, so missing files are
                ' left out of a restore unless checked by hand.
                If IO.File.Exists(Sp) Then
                    lvi.Checked = True
                Else
                    lvi.ForeColor = Color.Red
                    lvi.Checked = False
                End If
            End While
            reader.Close()
        End If
    End Sub
    Private Sub ButtonRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butrestore.Click
        ' A restore starts without a confirmation message, as soon as some file row is checked.
        If LVfile.CheckedItems.Count > 0 Then
            If Not BG.IsBusy Then
                BG.RunWorkerAsync(Job.Restore)
            End If
        End If
    End Sub

    Private Sub ButtonDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel.Click
        For Each i As ListViewItem In Me.LVrestore.SelectedItems
            Try
                ' The index is deleted before its folder; if either step throws, the row stays in
                ' the list and the error is shown.
                IO.File.Delete(BMdirectory + "\" + i.Text + ".RTbak")
                IO.Directory.Delete(BMdirectory + "\" + i.Text, True)
                i.Remove()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butrefresh.Click
        LoadBmList()
    End Sub

#End Region
#Region "Tab3"
    Private Sub RBcu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB2.CheckedChanged
        ' RB2 enables TB3 (the file to bring in) and disables TB2 (the export target); the else
        ' branch does the reverse.
        If Me.RB2.Checked Then
            TB2.Enabled = False
            TB3.Enabled = True
        Else
            TB2.Enabled = True
            TB3.Enabled = False
        End If
    End Sub
    Private Sub ButtonSelectFileCU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butcustomsl.Click
        ' In export mode a save dialog fills TB2, otherwise an open dialog fills TB3.
        If RB1.Checked Then
            If Me.SD.ShowDialog = Windows.Forms.DialogResult.OK Then
                TB2.Text = SD.FileName
            End If
        Else
            If Me.OD.ShowDialog = Windows.Forms.DialogResult.OK Then
                TB3.Text = OD.FileName
            End If
        End If

    End Sub

    Private Sub LVcu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVcustom.SelectedIndexChanged
        If LVcustom.SelectedItems.Count > 0 Then
            ' TB1 gets the selected hive's file path, which DoCustom2 uses to build its .tmp and
            ' .bak names.
            TB1.Text = LVcustom.SelectedItems(0).SubItems(1).Text
        Else
            TB1.Clear()
        End If
    End Sub
    Private Sub ButtonDoCU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butcustom.Click
        ' Export asks for confirmation like a backup does; import starts straight away.
        If RB1.Checked Then
            If Me.LVcustom.SelectedItems.Count > 0 Then
                If MessageBox.Show(re(0), "", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                    If Not BG.IsBusy Then
                        BG.RunWorkerAsync(Job.Export)
                    End If
                End If
            End If
        Else
            If Me.LVcustom.SelectedItems.Count > 0 Then
                If Not BG.IsBusy Then
                    BG.RunWorkerAsync(Job.Import)
                End If
            End If
        End If
    End Sub

#End Region
#Region "BackgroundWorker"
    ''' <summary>
    ''' Passed as the worker argument so one DoWork handler can run every kind of job.
    ''' </summary>
    Private Enum Job
        Backup
        Restore
        Export
        Import
    End Enum
    Private Sub BG_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BG.DoWork
        ' e.Argument arrives as Object and is converted to Job for the call.
        Work(e.Argument)
    End Sub

    Private Sub Work(ByVal task As Job)
        Select Case task
            Case Job.Backup
                DoBackup()
            Case Job.Restore
                DoRestore()
            Case Job.Export
                DoCustom1()
            Case Job.Import
                DoCustom2()
        End Select
    End Sub
#Region "Work"
    Sub DoBackup()
        ' The jobs run on BG's thread, so each change of a control is made on the window's thread,
        ' and the list views, which answer through their window, are read there too.
        Dim items As ListViewItem() = Nothing
        Invoke(New MethodInvoker(Sub()
        Me.TopMost = True
        PBbackup.Value = 0
        items = Me.LV.CheckedItems.Cast(Of ListViewItem).ToArray()
        If CBcab.Checked Then
            ' With compression each hive takes two progress steps, save and compress, e.g. 3
            ' checked hives give a maximum of 6.
            PBbackup.ProgressBar.Maximum = Me.LV.CheckedItems.Count * 2
        Else
            PBbackup.ProgressBar.Maximum = Me.LV.CheckedItems.Count
        End If
                                 End Sub))
        If IO.Directory.Exists(BMdirectory) = False Then IO.Directory.CreateDirectory(BMdirectory)
        Dim FolD As String
        Dim i As Integer
        Dim FoD As String
        Dim sizeB As Integer
        Dim d As Date = Date.Now
        ' The folder is named from the time down to the minute; the index file sits beside it with
        ' the same name, which LoadBmList and ButtonDel_Click depend on.
        FoD = d.ToString("yy-MM-dd , HH-mm")
        FolD = BMdirectory + "\" + FoD
        IO.Directory.CreateDirectory(FolD)
        Dim rwr As IO.StreamWriter = IO.File.CreateText(FolD + ".RTbak")
        ' These three header lines are the ones LoadBmList shows and LVr_SelectedIndexChanged
        ' skips.
        rwr.WriteLine(d.ToString)
        rwr.WriteLine(TBdesc.Text)
        rwr.WriteLine(CBcab.Checked)
        Dim DesP As String
        Dim key As String
        For Each item As ListViewItem In items
            i += 1
            key = item.SubItems(1).Text
            ' The running counter keeps hives that share a file name apart, e.g. the second item
            ' with path ...\NTUSER.DAT is saved as "2_NTUSER.DAT".
            DesP = FolD + "\" + i.ToString + "_" + IO.Path.GetFileName(key)
            Invoke(New MethodInvoker(Sub() SLbbackup.Text = re(1).Replace("{0}", key)))
            Dim RP As String = LoadedHive.ToStandardKeyPath(item.Text)
            ' A failed save is not reported here; it shows up as the missing file checked below,
            ' and that hive gets no index line.
            Try
                RegistryHelper.SaveKey(RP, DesP)
            Catch
            End Try
            Invoke(New MethodInvoker(AddressOf PBbackup.PerformStep))
            If IO.File.Exists(DesP) Then
                If CBcab.Checked Then
                    Invoke(New MethodInvoker(Sub() SLbbackup.Text = re(2).Replace("{0}", DesP)))
                    ' Shell waits for makecab to finish before the uncompressed file is deleted;
                    ' the ".cab" suffix is what DoRestore checks for to choose expand.exe.
                    Interaction.Shell("makecab.exe """ + DesP + """ """ + DesP + ".cab""", AppWinStyle.Hide, True)
                    IO.File.Delete(DesP)
                    DesP += ".cab"
                    Invoke(New MethodInvoker(AddressOf PBbackup.PerformStep))
                End If
                ' The stored path is relative to BMdirectory, so the index stays valid after
                ' ButtonSetDirRB_Click moves the backups to a new directory.
                Dim ip As String = "\" + FoD + "\" + IO.Path.GetFileName(DesP)
                rwr.WriteLine(item.Text + "=" + key + "=" + ip)
            Else
                If CBcab.Checked Then
                    ' A hive that failed to save still takes its compress step, so the bar still
                    ' reaches its maximum.
                    Invoke(New MethodInvoker(AddressOf PBbackup.PerformStep))
                End If
            End If
        Next
        rwr.Close()
        Dim df2 As New IO.DirectoryInfo(FolD)
        ' The total counts only the files in the new backup folder and is shown in KB.
        For Each sf As IO.FileInfo In df2.GetFiles
            sizeB += sf.Length
        Next
        Invoke(New MethodInvoker(Sub()
        SLbbackup.Text = re(3).Replace("{0}", (sizeB \ 1024).ToString)
        LoadBmList()
        Me.TopMost = False
                                 End Sub))
    End Sub

    ''' <summary>
    ''' Each checked file is expanded or copied to the hive's path plus ".tmp", then ReplaceKey
    ''' swaps it in and keeps the old hive at the path plus ".bak".
    ''' </summary>
    Sub DoRestore()
        Dim items As ListViewItem() = Nothing
        Invoke(New MethodInvoker(Sub()
        PBrestore.Value = 0
        PBrestore.ProgressBar.Maximum = Me.LVfile.CheckedItems.Count
        items = Me.LVfile.CheckedItems.Cast(Of ListViewItem).ToArray()
                                 End Sub))
        For Each i As ListViewItem In items
            Dim rFRFD As String = i.SubItems(1).Text + ".bak"
            Dim RFD As String = i.SubItems(1).Text + ".tmp"
            Dim Sp As String = i.SubItems(2).Text
            If Sp.EndsWith(".cab", StringComparison.CurrentCultureIgnoreCase) Then
                Invoke(New MethodInvoker(Sub() Slbrestore.Text = re(4).Replace("{0}", Sp)))
                ' Shell waits for expand.exe to finish, so the .tmp file is in place before
                ' ReplaceKey runs.
                Interaction.Shell("expand.exe """ + Sp + """ """ + RFD + """", AppWinStyle.Hide, True)
            Else
                Invoke(New MethodInvoker(Sub() Slbrestore.Text = re(5).Replace("{0}", Sp)))
                IO.File.Copy(Sp, RFD, True)
            End If
            ' Any .bak left by an earlier restore is removed before ReplaceKey runs.
            If IO.File.Exists(rFRFD) Then IO.File.Delete(rFRFD)
            RegistryHelper.ReplaceKey(LoadedHive.ToStandardKeyPath(i.Text), RFD, rFRFD)
            Invoke(New MethodInvoker(AddressOf PBrestore.PerformStep))
        Next
        ' This completion text is shown once every checked file has been processed.
        Invoke(New MethodInvoker(Sub() Slbrestore.Text = re(6)))
    End Sub
    ''' <summary>
    ''' Exports the hive selected in LVcustom to the file named in TB2, deleting any existing file
    ''' there first; if that delete fails, the exception text is shown and nothing is saved.
    ''' </summary>
    Sub DoCustom1()
        Invoke(New MethodInvoker(Sub() SlbCustom.Text = re(1).Replace("{0}", Me.TB1.Text)))
        If IO.File.Exists(TB2.Text) Then
            Try
                IO.File.Delete(Me.TB2.Text)
            Catch ex As Exception
                Invoke(New MethodInvoker(Sub() SlbCustom.Text = ex.ToString))
                Exit Sub
            End Try
        End If
        ' The selected row is read on the window's thread and passed back through Invoke.
        Dim hive As String = CStr(Invoke(New Func(Of String)(Function() Me.LVcustom.SelectedItems(0).Text)))
        RegistryHelper.SaveKey(LoadedHive.ToStandardKeyPath(hive), Me.TB2.Text)
        Invoke(New MethodInvoker(Sub() SlbCustom.Text = re(8)))
    End Sub
    ''' <summary>
    ''' Imports the file named in TB3 for the selected hive, going through a .tmp copy beside the
    ''' hive file the same way DoRestore does.
    ''' </summary>
    Sub DoCustom2()
        Dim rFRFD As String = Me.TB1.Text + ".bak"
        Dim Sp As String
        Dim RFD As String = Me.TB1.Text + ".tmp"
        Sp = Me.TB3.Text
        ' Any existing .tmp file is overwritten, and any .bak left earlier is removed before ReplaceKey runs.
        IO.File.Copy(Sp, RFD, True)
        If IO.File.Exists(rFRFD) Then IO.File.Delete(rFRFD)
        Dim hive As String = CStr(Invoke(New Func(Of String)(Function() Me.LVcustom.SelectedItems(0).Text)))
        RegistryHelper.ReplaceKey(LoadedHive.ToStandardKeyPath(hive), RFD, rFRFD)
        Invoke(New MethodInvoker(Sub() SlbCustom.Text = re(6)))
    End Sub
#End Region
#End Region

#Region "Interface Implementations"

    Private Sub RefreshTexts(ByVal a As ConfigNode) Implements IMenuVisitor.Leave
        ' The text of SLbbackup is passed to the other two status labels when the menu visitor
        ' leaves.
        ListViewHelper.CopyText(SLbbackup, New ToolStripItem() {Slbrestore, SlbCustom})
        ' Both size columns get the same localized header with a "(KB)" suffix.
        LV.Columns(2).Text = MineLor.CommonTextProvider.GetText(MineLor.CommonText.SizeKB) + " (KB)"
        LVcustom.Columns(2).Text = LV.Columns(2).Text
    End Sub

    Private Sub ThemeChanged(ByVal a As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Function ResourceName() As String Implements IMenuVisitor.GetName
        ' The name under which this form is known to the menu visitor.
        Return "RegistryBackup.MainForm"
    End Function

#End Region
End Class
