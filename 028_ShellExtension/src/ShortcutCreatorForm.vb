' Works as the base dialog for the shortcut forms. It takes its target either from the second
' command-line element at startup or from the first file dropped on it. A dropped .lnk is replaced
' by the path it points to. InitializePicture then fills in the icon and a suggested name. OK
' calls CreateShortcut, which subclasses override, and then closes the form.
Imports c

Partial Friend Class ShortcutCreatorForm

    ''' <summary>
    ''' Protected so the derived forms can read the chosen target when they build their shortcut.
    ''' </summary>
    Protected TargetPath As String
    Private FileIcon As Icon

    ''' <summary>
    ''' Initializes the dialog.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.ManagerComponent.LoadTexts()
        Me.ManagerComponent.ApplyTexts()

        If Program.CurrentApplication IsNot Nothing Then
            Dim f As String() = Program.GetCmdLine()
            If f IsNot Nothing AndAlso f.Length > 1 Then
                ' Element 1 is used and element 0 is skipped; with one element or none, the name
                ' and picture stay empty.
                TargetPath = Program.GetCmdLine()(1)
                InitializePicture()
            End If
        End If
    End Sub

    Private Sub ShortcutCreatorForm_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop, True) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ShortcutCreatorForm_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        ' Only the first of several dropped files is used.
        TargetPath = CType(e.Data.GetData(DataFormats.FileDrop), String())(0)
        ' The extension check ignores case, so "App.LNK" is also resolved to its target.
        If TargetPath.EndsWith(".lnk", StringComparison.CurrentCultureIgnoreCase) Then

            Dim CmLink As New ShellLink(TargetPath)
            TargetPath = CmLink.TargetPath

        End If

        InitializePicture()
    End Sub

    Private Sub InitializePicture()
        NameTextBox.Text = TargetPath
        Dim a As New ShellFileInfo(TargetPath)
        FileIcon = a.Icon(False)
        If Not FileIcon Is Nothing Then TPPath.Values.Image = FileIcon.ToBitmap
        ' This overwrites the path set above. If the title is empty, "C:\Tools\app.exe" gives the
        ' name "app".
        NameTextBox.Text = a.Title
        If NameTextBox.TextLength = 0 Then NameTextBox.Text = IO.Path.GetFileNameWithoutExtension(TargetPath)
    End Sub

    Private Sub BOK_Click(sender As System.Object, e As System.EventArgs) Handles BOK.Click
        CreateShortcut()
        Close()
    End Sub

    ''' <summary>
    ''' Does nothing here, so OK on the base form just closes it.
    ''' </summary>
    Protected Overridable Sub CreateShortcut()
    End Sub
End Class
