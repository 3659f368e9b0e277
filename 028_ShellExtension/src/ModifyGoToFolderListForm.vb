' Hard-links a set of files and folders into a destination folder from a Windows form, and starts
' the program by choosing which form to open from the first command-line argument. Main stores the
' arguments in cmdLine, and a later start that asks for a form other than the main one replaces
' cmdLine before showing that form. CreateHardLinkForm reads its destination from the second
' stored argument and its source paths from ShellLauncher.ReadPath when it loads. BStartClick then
' links every checked row that shows an image, recursing into folders, and marks each row with the
' image for success or failure.
Imports BelvaNia
Imports MineLor
Imports MineLor.WellaLor

Friend NotInheritable Class CreateHardLinkForm
    Implements IMenuVisitor

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        LV.InitializeStyle()
        LV.InitializeHeader()
        ColumnSorter.Attach(LV, New ColumnSorter.ColumnKind() {ColumnSorter.ColumnKind.Text, ColumnSorter.ColumnKind.Boolean})
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        ' Takes the second command-line argument, so cmdLine must hold at least two entries or the
        ' index is out of range.
        Me.TBDestination.Text = Program.GetCmdLine()(1)
        Dim paths() As String = ShellLauncher.ReadPath()
        For Each path2 As String In paths
            Dim lvi As ListViewItem = LV.Items.Add(path2)
            Dim isfolder As Boolean = PathNative.PathIsDirectory(path2)
            ' CStr writes "True" or "False", the text that Boolean.Parse reads back from this
            ' subitem in the two check handlers.
            lvi.SubItems.Add(CStr(isfolder))
            If isfolder Then lvi.ForeColor = System.Drawing.Color.Blue
        Next

        ErrorLog.CheckItems(LV, ErrorLog.CheckMode.CheckAll)
        ' The images are added in this order so that ImageIndex 0, 1 and 2 in the handlers below
        ' mean folder, tick and warning.
        Me.CM.Images.Add(ResourceImages.Folder16)
        Me.CM.Images.Add(ResourceImages.SmallTick16)
        Me.CM.Images.Add(SystemIcons.Warning)

        Me.CB1.Checked = True
        Me.CB2.Checked = True

        MyBase.OnLoad(e)
    End Sub

    Private Sub BDestinationClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDestination.Click
        If (Me.FBD.ShowDialog() = DialogResult.OK) Then
            Me.TBDestination.Text = Me.FBD.SelectedPath
        End If
    End Sub


    Private Sub MIdelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIdel.Click
        For Each item As ListViewItem In LV.SelectedItems
            item.Remove()
        Next
    End Sub

    Private Sub MIslaClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIsla.Click
        ErrorLog.CheckItems(LV, ErrorLog.CheckMode.CheckAll)
    End Sub

    Private Sub MIdslaClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIdsla.Click
        ErrorLog.CheckItems(LV, ErrorLog.CheckMode.UncheckAll)
    End Sub

    Private Sub CB1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB1.CheckedChanged
        For Each Item As ListViewItem In LV.Items
            ' Only rows whose folder flag is False are changed here; CB2 handles the folder rows,
            ' and a row set to -1 is skipped when linking starts.
            If Not Boolean.Parse(Item.SubItems(1).Text) Then Item.ImageIndex = If(CB1.Checked, 0, -1)
        Next
        LV.Refresh()
    End Sub

    Private Sub CB2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB2.CheckedChanged
        For Each Item As ListViewItem In LV.Items
            If Boolean.Parse(Item.SubItems(1).Text) Then Item.ImageIndex = If(CB2.Checked, 0, -1)
        Next
        LV.Refresh()
    End Sub
    Private Function ValidateDestination() As Boolean
        ' An empty destination is refused; a path that does not exist is created, and a failure to
        ' create it shows the exception's message and stops the run.
        If TBDestination.Text.Length = 0 Then
            MessageBox.Show("Invalid destination directory", "Destination", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            If Not PathNative.PathIsDirectory(TBDestination.Text) Then
                Try
                    System.IO.Directory.CreateDirectory(TBDestination.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Return False

                End Try
                Return True
            Else : Return True
            End If

        End If
    End Function
    Private Sub BStartClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BStart.Click
        If Not ValidateDestination() Then Return
        Dim dir As String = TBDestination.Text
        For Each item As ListViewItem In LV.CheckedItems
            ' Checked rows with no image, turned off by CB1 or CB2, are left out.
            If item.ImageIndex = -1 Then Continue For
            Dim sources As String = item.Text
            ' Keeps only the last path segment: for source C:\a\b.txt and destination D:\out this
            ' gives D:\out\b.txt.
            Dim dirname As String = dir + "\" + sources.Substring(sources.LastIndexOf("\") + 1)
            ' When the destination is the source's own folder, such as C:\a, the target would
            ' equal the source (compared case-insensitively), so it becomes C:\a\HardLink of
            ' b.txt.
            If String.Compare(sources, dirname, True) = 0 Then dirname = dir + "\HardLink of " + sources.Substring(sources.LastIndexOf("\") + 1)
            If PathNative.PathIsDirectory(sources) Then
                Try
                    ' A file that could not be linked marks the row as failed.
                    item.ImageIndex = If(CopyDirectory(sources, dirname), 1, 2)
                Catch ex As Exception
                    item.ImageIndex = 2
                    MessageBox.Show(ex.ToString())
                End Try
            Else
                ' A single file is linked directly, and the return value picks the tick or the
                ' warning image.
                If FileNative.CreateHardLink(dirname, sources, CType(Nothing, IntPtr)) Then
                    item.ImageIndex = 1
                Else : item.ImageIndex = 2
                End If
            End If
        Next
    End Sub
    Private Function CopyDirectory(ByVal sourceFolderName As String, ByVal destFolderName As String) As Boolean
        ' False when a file could not be linked; the other files are still linked.
        Dim linked As Boolean = True
        ' The target folder is created first so the file links below have somewhere to go.
        If Not PathNative.PathIsDirectory(destFolderName) Then System.IO.Directory.CreateDirectory(destFolderName)
        For Each Files As String In System.IO.Directory.GetFiles(sourceFolderName)
            ' The substring keeps the leading backslash, so C:\x\f.txt gives destFolderName +
            ' "\f.txt".
            Dim dest As String = destFolderName + Files.Substring(Files.LastIndexOf("\"))
            If Not FileNative.CreateHardLink(dest, Files, CType(Nothing, IntPtr)) Then linked = False
        Next
        For Each folder As String In System.IO.Directory.GetDirectories(sourceFolderName)
            ' Each subfolder is rebuilt under the same name beneath the target, and a failure
            ' anywhere below it makes this call return False too.
            If Not CopyDirectory(folder, destFolderName + folder.Substring(folder.LastIndexOf("\"))) Then linked = False
        Next
        Return linked
    End Function

    ''' <summary>
    ''' Visit and Leave do nothing for this form.
    ''' </summary>
    Private Sub OnChanging(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub OnChanged(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function GetSelectorName() As String Implements IMenuVisitor.GetName
        ' The fixed name this form reports through IMenuVisitor.GetName.
        Return "ShellExtension.CreateHardLinkForm"
    End Function
End Class

Partial Friend NotInheritable Class Program
    Private Shared fc As c.f.ApplicationHost
    ''' <summary>
    ''' The command line of the window opened last: this start's, or the one a later start
    ''' handed on.
    ''' </summary>
    Private Shared cmdLine As String()

    Public Shared ReadOnly Property CurrentApplication As c.f.ApplicationHost
        Get
            Return fc
        End Get
    End Property

    Public Shared Function GetCmdLine() As String()
        Return cmdLine
    End Function

    <STAThread()>
    Public Shared Sub Main(ByVal args() As String)
        cmdLine = args
        ' The first start opens the window of its switch, a switch that does not parse the main
        ' window; a later start hands its command line to this one.
        fc = New c.f.ApplicationHost(args, If(SFormTypeOf(args), GetType(MainForm)), ApplicationName.ShellExtension)
        ' Single-instance mode and the startup handler are set before Run, which starts the
        ' application with the form type chosen above.
        fc.SingleInstance = True
        fc.AddStartupHandler(AddressOf FC_SingleLaunch)
        fc.Run()
    End Sub

    Private Shared Sub FC_SingleLaunch(ByVal Sender As Object, ByVal e As c.StartupEventArgs)
        Dim SFT As Type = SFormTypeOf(e.CommandLine)
        ' The main window opens only once, in the first start.
        If SFT Is GetType(MainForm) Then Exit Sub
        ' The form chosen for this later start is opened here instead.
        e.Cancel = True
        ' Must be set before Show, because the new form's OnLoad reads GetCmdLine.
        cmdLine = e.CommandLine
        ' Activator.CreateInstance needs a public parameterless constructor, as CreateHardLinkForm
        ' has.
        DirectCast(Activator.CreateInstance(SFT), Form).Show()
    End Sub

    Private Shared Function SFormTypeOf(ByVal args() As String) As Type
        ' With no arguments, or an argument that parses to a value not in the Select Case, the
        ' main form is chosen.
        If args.Length > 0 Then
            Dim comman As UIParameter
            Try
                ' "/CreateHardLink" and "createhardlink" both match, because the slash is
                ' trimmed and case is ignored. A name that does not parse opens the main form.
                comman = CType([Enum].Parse(GetType(UIParameter), args(0).TrimStart("/"c), True), UIParameter)
            Catch ex As ArgumentException
                Return GetType(MainForm)
            End Try
            Select Case comman
                Case UIParameter.ManageGoToFolderList
                    Return GetType(ManageGoToFolderListForm)
                Case UIParameter.SendToShortcut
                    Return GetType(SendToShortcutForm)
                Case UIParameter.StartMenuFolderShortcut
                    Return GetType(StartMenuShortcutForm)
                Case UIParameter.CopyPath
                    Return GetType(CopyPathForm)
                Case UIParameter.CreateHardLink
                    Return GetType(CreateHardLinkForm)
            End Select
        End If
        Return GetType(MainForm)
    End Function
End Class
