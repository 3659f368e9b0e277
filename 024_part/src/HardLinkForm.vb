' Builds hard links in a destination folder for paths read from the clipboard, shown as checkable
' list view items. When the command line has exactly two entries, the constructor takes the second
' as the destination and adds each clipboard line as a source, with a second column recording
' whether that path is a directory. The two check boxes add or clear the pending image on file
' items and directory items. The start button then processes checked items that still have an
' image and marks each one with a success or error image. Directories are rebuilt recursively, and
' each of their files is hard-linked rather than copied.
Partial Friend NotInheritable Class HardLinkForm
    Implements IMenuVisitor

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = ShellUiResources.HardLinkIcon
        ContextHelper1.ApplyTexts()
        LV.Init()

        ' The first column sorts as text and the second as yes/no, matching the path and the
        ' Boolean subitem added below.
        Dim xCp() As ColumnSorter.ColumnKind = New ColumnSorter.ColumnKind() {ColumnSorter.ColumnKind.Text, ColumnSorter.ColumnKind.YesNo}
        ColumnSorter.Attach(LV, xCp)

        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)

        If CommandLineLauncher.Context.CommandLine.Length = 2 Then
            TBdest.Text = CommandLineLauncher.Context.CommandLine(1)
            Dim xLines() As String = ListViewHelper.SplitString(Clipboard.GetText, Convert.ToChar(13) & Convert.ToChar(10))
            For Each xLi As String In xLines
                Dim xCon As String = xLi
                Dim xLVI As ListViewItem = LV.Items.Add(xCon)
                Dim xBo As Boolean = PathNative.PathIsDirectory(xCon)
                ' CStr stores the Boolean as text, and the check box handlers read it back with
                ' CBool, so this subitem must stay in that form.
                xLVI.SubItems.Add(CStr(xBo))
                If xBo Then
                    xLVI.ForeColor = Color.Blue
                End If
            Next
        End If
        ' Every item starts out checked.
        ClipboardHelper.CheckItems(LV, ClipboardHelper.CheckMode.All)

        ' The order sets the image indexes used elsewhere: 0 is pending, 1 is linked and 2 is
        ' failed.
        ImageList1.Images.Add(ShellUiResources.HardLinkBitmap)
        ImageList1.Images.Add(ShellUiResources.GoodBitmap)
        ImageList1.Images.Add(SystemIcons.Error)

        ' If this changes the check state, CheckedChanged gives every file item image 0, which
        ' makes it eligible for linking.
        CB1.Checked = True
        CB2.Checked = True

    End Sub

    Private Sub Butsl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butsl.Click
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then TBdest.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub MIdel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MIdel.Click
        For Each xLVI As ListViewItem In LV.SelectedItems
            xLVI.Remove()
        Next
    End Sub

    Private Sub MIsla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MIsla.Click
        ClipboardHelper.CheckItems(LV, ClipboardHelper.CheckMode.All)
    End Sub

    Private Sub MIdsla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MIdsla.Click
        ClipboardHelper.CheckItems(LV, ClipboardHelper.CheckMode.None)
    End Sub

    Private Sub CB1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB1.CheckedChanged
        For Each xLVI As ListViewItem In LV.Items
            ' This box governs only non-directory items, and index -1 makes the start button skip
            ' them.
            If Not CBool(xLVI.SubItems(1).Text) Then
                If CB1.Checked Then xLVI.ImageIndex = 0 Else xLVI.ImageIndex = -1
            End If
        Next

        LV.Refresh()
    End Sub

    Private Sub CB2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB2.CheckedChanged
        For Each xLVI As ListViewItem In LV.Items

            If CBool(xLVI.SubItems(1).Text) Then
                If CB2.Checked Then xLVI.ImageIndex = 0 Else xLVI.ImageIndex = -1
            End If

        Next
        LV.Refresh()
    End Sub

    ''' <summary>
    ''' Rejects empty text and creates a missing folder; if creation throws, the message is shown
    ''' and False is returned.
    ''' </summary>
    Private Function DestFolderCorrect() As Boolean
        If TBdest.Text.Length = 0 Then
            MessageBox.Show("Invalid destination directory", "Destination", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        If Not PathNative.PathIsDirectory(TBdest.Text) Then
            Try
                IO.Directory.CreateDirectory(TBdest.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return False
            End Try
        End If
        Return True
    End Function

    Private Sub Butstart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butstart.Click
        If Not DestFolderCorrect() Then Exit Sub

        Dim xDest As String = TBdest.Text

        For Each XLVI As ListViewItem In LV.CheckedItems
            ' Items marked 1 or 2 by an earlier run still pass this test and are processed again.
            If XLVI.ImageIndex <> -1 Then
                Dim xSouce As String = XLVI.Text
                ' The name after the last backslash is appended to the destination: source
                ' C:\a\b.txt with destination D:\x gives D:\x\b.txt.
                Dim xLink As String = String.Concat(xDest, "\", xSouce.Substring(xSouce.LastIndexOf("\") + 1))

                ' When the destination is the source's own folder, the link would equal the
                ' source, ignoring case; C:\a\b.txt into C:\a becomes C:\a\HardLink of b.txt
                ' instead.
                If String.Compare(xSouce, xLink, True) = 0 Then
                    xLink = String.Concat(xDest, "\HardLink of ", xSouce.Substring(xSouce.LastIndexOf("\") + 1))
                End If
                If PathNative.PathIsDirectory(xSouce) Then
                    Try
                        ' A file that could not be linked marks the item as failed.
                        If CopyDIr(xSouce, xLink) Then XLVI.ImageIndex = 1 Else XLVI.ImageIndex = 2
                    Catch ex As Exception
                        XLVI.ImageIndex = 2
                        MessageBox.Show(ex.ToString)
                    End Try
                Else
                    ' The new link path comes first and the existing file second; a False result,
                    ' for example when the link already exists, marks the item as failed.
                    If DriveApi.CreateHardLink(xLink, xSouce, IntPtr.Zero) Then
                        XLVI.ImageIndex = 1
                    Else
                        XLVI.ImageIndex = 2
                    End If
                End If
            End If
        Next

    End Sub

    Private Function CopyDIr(ByVal xSource As String, ByVal xTarget As String) As Boolean
        ' False when a file could not be linked; the other files are still linked.
        Dim xLinked As Boolean = True
        ' Any exception from creating or listing folders propagates to the Try around the caller.
        If Not PathNative.PathIsDirectory(xTarget) Then IO.Directory.CreateDirectory(xTarget)
        For Each xFile As String In IO.Directory.GetFiles(xSource)
            Dim xSour As String = xFile
            ' Substring starts at the last backslash and keeps it, so appending it to the target
            ' yields target\name.
            Dim xDest As String = xTarget & xSour.Substring(xSour.LastIndexOf("\"))
            If Not DriveApi.CreateHardLink(xDest, xSour, IntPtr.Zero) Then xLinked = False
        Next
        For Each xDir As String In IO.Directory.GetDirectories(xSource)
            ' The recursion mirrors each subdirectory, and a failure at any depth turns the result
            ' False.
            If Not CopyDIr(xDir, xTarget & xDir.Substring(xDir.LastIndexOf("\"))) Then xLinked = False
        Next
        Return xLinked
    End Function

    Private Sub Buthelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buthelp.Click
        HelpLauncher.ShowHelp("HLJT")
    End Sub

#Region "Language"
    ''' <summary>
    ''' Visit and Leave do nothing here; only GetName supplies data to the visitor registered in the
    ''' constructor.
    ''' </summary>
    Private Sub Translate(ByVal e As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Sub TranslateComplete(ByVal e As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    Private Function Settings() As String Implements IMenuVisitor.GetName
        Return "RTShellExt.HardLinkForm"
    End Function
#End Region


End Class
