' Builds and runs a launch command for one file, taken from the first command-line argument or
' from a file dropped on the form. Load fills the program, parameter and command lists from the
' extension's associated executable and from settings kept in a registry subkey named after the
' file. LRegCmd rebuilds the command text whenever its inputs change. LRunCmd first stores the
' choices through Save, then launches with the chosen window style and priority, optionally at a
' constrained level. IPath and Reg are shared by these methods, and Save relies on Load having set
' both.
Imports Microsoft.Win32


Partial Friend NotInheritable Class RunForm
    Implements IMenuVisitor

    ''' <summary>
    ''' Target path; its file name alone names the registry subkey, and it replaces "%1" in stored
    ''' commands.
    ''' </summary>
    Private IPath As String
    ''' <summary>
    ''' Stays Nothing until Load runs, which is why the delete buttons and LRunCmd test it first.
    ''' </summary>
    Private Reg As RunSettings
    Sub New()
        ' Khởi tạo
        InitializeComponent()
        ToolTipProvider1.LoadTexts()
        StatusProvider1.Arrange()
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)

        ' These defaults stand only until Load replaces them with the stored indices.
        CbBPriority.SelectedIndex = 3 ' Bình thường
        CbBWinStyle.SelectedIndex = 1 ' Bình thường
        ' Only the first argument is used; with none, the form waits for a drop.
        If AppBootstrap.GetHost().CommandLine.Length > 0 Then
            IPath = AppBootstrap.GetHost().CommandLine(0)
            Load()
            ' Called directly so the command box shows the loaded file at once; the handler
            ' ignores both arguments.
            LRegCmd(Nothing, Nothing)
        End If

        CBDontClose.Checked = RegistryHelper.GetValue(Of Boolean)(AppBootstrap.GetHost().Settings.Key, "DontClose", False)
    End Sub

    Private Sub MainForm_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop, True) Then
            ' Cho phép kéo - thả các tập tin này vào Form chính
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub MainForm_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragDrop
        ' Lấy danh sách các tập tin được kéo và thả trong Form chính
        IPath = CType(e.Data.GetData(DataFormats.FileDrop), String())(0)

        ' A shortcut is replaced by its target, so the icon, association and settings key come
        ' from the target file.
        If IPath.EndsWith(".lnk", StringComparison.CurrentCultureIgnoreCase) Then
            Dim Link As c.ShellLink = New c.ShellLink(IPath)
            IPath = Link.TargetPath
        End If
        Load()
        LRegCmd(Nothing, Nothing)
    End Sub
    Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' Written on every close, including the one that follows a run.
        AppBootstrap.GetHost().Settings.Key.SetValue("DontClose", CBDontClose.Checked)
        MyBase.OnFormClosed(e)
    End Sub
    Private Sub BExit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub LSetReg(ByVal sender As Object, ByVal e As System.EventArgs)
        HelpLauncher.ShowHelp("MenuItems")
    End Sub

    Private Sub Butprogsl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butprogsl.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Quotes keep a path with spaces as one token in the built command.
            CbBProgram.Text = """" & OpenFileDialog.FileName & """"
        End If
    End Sub

    Private Sub BDeleteParam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BDeleteParam.Click
        If Reg IsNot Nothing Then Reg.DeleteParams()
        CbBParameter.Items.Clear()
    End Sub

    Private Sub BDeleteProgram_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BDeleteProgram.Click
        If Reg IsNot Nothing Then Reg.DeleteProgram()
        CbBProgram.Items.Clear()
    End Sub
    Private Sub BDeleteCmd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BDeleteCmd.Click
        If Reg IsNot Nothing Then Reg.DeleteCmd()
        CbBCommand.Items.Clear()
    End Sub
    Private Sub Load()
        CbBParameter.Items.Clear()
        CbBProgram.Items.Clear()
        CbBCommand.Items.Clear()
        ' Hiển thị chuỗi
        KH.Text = IPath

        Dim AppExt, Prog As String
        'Hiển thị icon nếu lấy được
        Dim Ico As Drawing.Icon = New ShellFileInfo(IPath).Icon(False)
        If Ico IsNot Nothing Then
            KH.Values.Image = Ico.ToBitmap
            Ico.Dispose()
        End If

        ' Lấy phần đuôi tên file
        Try
            AppExt = IO.Path.GetExtension(IPath)
        Catch
            AppExt = ""
        End Try

        ' The association is looked up by extension; a non-empty result is preselected ahead of
        ' the stored programs.
        Prog = New ShellFileInfo(AppExt).AssociatedExecutable

        If Prog.Length > 0 Then
            CbBProgram.Items.Add(Prog)
            CbBProgram.SelectedIndex = 0
        End If


        ' Only the file name is used, so C:\a\x.txt and D:\x.txt share the subkey "x.txt".
        Dim Key As RegistryKey = AppBootstrap.GetHost().Settings.Key.OpenSubKey(IO.Path.GetFileName(IPath), True)
        If Key Is Nothing Then
            Reg = New RunSettings()
        Else
            Reg = RunSettings.LoadRegKey(Key)
        End If


        CbBParameter.Items.AddRange(Reg.Parameters)
        CbBProgram.Items.AddRange(Reg.ProgramsList)

        For Each l As String In Reg.CMDList
            ' Stored commands keep "%1"; it is expanded here, and Save reverses it.
            CbBCommand.Items.Add(l.Replace("%1", IPath))

        Next

        ' Stored values serve directly as combo indices, so the enum order must match the item
        ' order.
        CbBPriority.SelectedIndex = Reg.ProcessPriority
        CbBWinStyle.SelectedIndex = Reg.ProcessStyle
        CBConstrain.Checked = Reg.IsConstrained
    End Sub
    Private Sub Save()
        ' Ghi các tham số và chương trình vào trong
        If CBsaveparam.Checked Then
            Dim a As String = CbBParameter.Text
            If a.Length > 0 Then
                Reg.AddParams(a)
            End If
        End If

        ' The program is stored only in document mode, the only mode in which LRegCmd uses it.
        If CBIsDocument.Checked AndAlso CBsaveprog.Checked Then
            ' Ghi chương trình mới được thêm vào
            Dim a As String = CbBProgram.Text
            If a.Length > 0 Then
                Reg.AddProgram(a)
            End If
        End If

        If CBsavecmd.Checked Then
            ' Ghi dòng lệnh mới được thêm vào
            Dim a As String = CbBCommand.Text.Replace(IPath, "%1")
            If a.Length > 0 Then
                Reg.AddCmd(a)
            End If
        End If

        If CBSetDefault.Checked Then
            ' Dùng lệnh này làm lệnh mặc định
            Reg.CommandDefault = CbBCommand.Text
        End If
        Reg.ProcessPriority = CType(CbBPriority.SelectedIndex, Phase)
        Reg.ProcessStyle = CType(CbBWinStyle.SelectedIndex, Anchor)
        Reg.IsConstrained = CBConstrain.Checked


        ' CreateSubKey opens the subkey, or creates it for a new file.
        Reg.SaveKey(AppBootstrap.GetHost().Settings.Key.CreateSubKey(IO.Path.GetFileName(IPath)))

    End Sub
    Private Sub LRegCmd(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBParameter.TextChanged, CBIsDocument.CheckedChanged, CbBProgram.TextChanged, CBPassPath.CheckedChanged

        Dim Param As String
        Param = CbBParameter.Text
        If Param.Length > 0 Then
            ' The space is added only when parameters exist, so an empty parameter leaves no
            ' trailing space.
            Param = " " + Param
        End If

        ' Chưa chọn chương trình nào cả
        Dim Prog As String
        ' Outside document mode the file itself is run: path C:\a b.exe with parameter -v gives
        ' "C:\a b.exe" -v. In document mode, "%1" in the program text takes the path; otherwise
        ' the quoted path is appended only if CBPassPath is checked.
        If CBIsDocument.Checked Then

            Prog = CbBProgram.Text
            If Prog.Contains("%1") Then
                Prog = Prog.Replace("%1", IPath)
            Else
                If CBPassPath.Checked Then
                    Prog = Prog + " """ + IPath + """"
                End If
            End If
        Else
            Prog = """" & IPath & """"
        End If


        CbBCommand.Text = Prog + Param
    End Sub

    Private Sub LRunCmd(ByVal sender As Object, ByVal e As System.EventArgs) Handles BRun.Click
        ' Choices are stored before the launch runs, when a file is loaded.
        If Reg IsNot Nothing Then Save()

        If CBConstrain.Checked Then
            ' Both branches pass the same window-style and priority indices, cast to Anchor and
            ' Phase.
            c.ProcessLauncher.CommandSpecial(c.a.a.SaferLevel.SAFER_LEVELID_CONSTRAINED, CbBCommand.Text, CType(CbBWinStyle.SelectedIndex, Anchor), CType(CbBPriority.SelectedIndex, Phase))
        Else
            c.ProcessLauncher.Command(CbBCommand.Text, CType(CbBWinStyle.SelectedIndex, Anchor), CType(CbBPriority.SelectedIndex, Phase))
        End If


        ' The form stays open only while DontClose is checked.
        If Not CBDontClose.Checked Then Close()
    End Sub

    ''' <summary>
    ''' Visit and Leave do nothing; the form supplies only its name to the registry.
    ''' </summary>
    Private Sub HostActivated(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub HostDeactivated(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function GetHostId() As String Implements IMenuVisitor.GetName
        Return "RunEx.MainForm"
    End Function

End Class
