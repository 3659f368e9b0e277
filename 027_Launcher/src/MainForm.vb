' Lets the user build a list of files, choose one of four wiping methods and a pass count, and
' then overwrite and delete each listed file on a worker thread. Paths come from the command line,
' the open dialogs or drag and drop, and folders expand into every file beneath them. The method,
' pass count and CBRename setting are read from the settings key on load and written back on
' close. The worker updates the progress bars and the list through Invoke, removes each row once
' its file is gone, and re-enables Butstart when it finishes.
Imports System.IO

Partial Friend Class MainForm
    Implements IMenuVisitor

    ''' <summary>
    ''' Each member's ToString is used as the value name under the settings key, so renaming a
    ''' member loses any saved value.
    ''' </summary>
    Private Enum Setting
        Method
        Repeat
        Rename
    End Enum

    ''' <summary>
    ''' Despite the names below, each buffer holds 1024 * 1024 = 1,048,576 bytes.
    ''' </summary>
    Const BuffKB As Integer = 1024 * 1024
    ''' <summary>
    ''' Never written, so it stays all zero as a new Byte array is; it is the zero pass.
    ''' </summary>
    Private Shared ReadOnly Sizeof1kB(BuffKB - 1) As Byte
    ''' <summary>
    ''' Filled with &amp;HFF by the shared constructor.
    ''' </summary>
    Private Shared ReadOnly Sizeof1kFF(BuffKB - 1) As Byte
    ''' <summary>
    ''' Refilled with fresh random bytes before every pass that writes it, so no two random passes
    ''' repeat.
    ''' </summary>
    Private Shared ReadOnly SizeOf1kR(BuffKB - 1) As Byte
    Private T As Threading.Thread
    ''' <summary>
    ''' Set by MethodClick from the radio buttons, read by Delete to choose the routine, and saved
    ''' on close as an integer.
    ''' </summary>
    Private Method As Level
    Private RND As New Random

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs once before the class is first used, so the &amp;HFF buffer is ready before any wipe
    ''' starts.
    ''' </summary>
    Shared Sub New()
        For X = 0 To BuffKB - 1
            Sizeof1kFF(X) = &HFF
        Next
    End Sub

    ''' <summary>
    ''' Settings load before files so the saved method and pass count are shown before any
    ''' command-line paths are listed.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        InfoBar1.LoadTexts()
        ToolbarStrip1.ApplyTexts()
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        LoadSettings()
        LoadFiles(Program.GetHost().CommandLine)
        MyBase.OnLoad(e)
    End Sub

    Private Sub LoadSettings()
        NUD.Value = RegistryHelper.GetValue(Program.GetHost().Settings.Key, Setting.Repeat.ToString, 1, 1, 100)
        CBRename.Checked = RegistryHelper.GetValue(Of Boolean)(Program.GetHost().Settings.Key, Setting.Rename.ToString, False)
        ' Checking a button raises CheckedChanged, which makes MethodClick set Method; with
        ' nothing stored, Level.Second selects RBZero.
        Select Case RegistryHelper.GetValue(Of Level)(Program.GetHost().Settings.Key, Setting.Method.ToString, Level.Second)
            Case Level.First : RBQuick.Checked = True
            Case Level.Second : RBZero.Checked = True
            Case Level.Third : RBRandom.Checked = True
            Case Level.Fourth : RBUSDoD.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Lists the files given at start or handed on by a later instance; a path that is neither
    ''' a folder nor a file is skipped.
    ''' </summary>
    Public Sub LoadFiles(ByVal files As String())
        For Each CU As String In files
            If IO.Directory.Exists(CU) = True Then AddFolder(CU) Else If IO.File.Exists(CU) Then AddFile(CU)
        Next
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
        With Program.GetHost().Settings.Key
            ' Saved as an integer and read back as a Level by LoadSettings.
            .SetValue(Setting.Method.ToString, CInt(Method))
            .SetValue(Setting.Repeat.ToString, CInt(NUD.Value))
            .SetValue(Setting.Rename.ToString, CBRename.Checked)
        End With
        MyBase.OnFormClosed(e)
    End Sub

    Private Sub Start(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butstart.Click
        Butstart.Enabled = False
        Butstop.Enabled = True
        ' A new thread is made on each click; Butstart stays disabled until the run ends, so the
        ' buttons allow only one run at a time.
        T = New Threading.Thread(AddressOf Delete)
        T.Start()
    End Sub

    Private Sub Stop_Renamed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butstop.Click
        ' Stops the worker wherever it is; a file that was being wiped keeps its row, because rows
        ' are removed only after a wipe completes.
        T.Abort()

        Butstart.Enabled = True
        Butstop.Enabled = False
    End Sub

    Private Sub Delete()
        ' This runs on its own thread: the window's controls are changed through Invoke.
        Invoke(New MethodInvoker(Sub() PBtotal.Value = 0))
        Dim FP As String
        Dim MaxPass As Boolean
        Dim NUDPas As Integer
        Dim Count As Integer = LV.Items.Count
        Dim done As New MethodInvoker(Sub()
                                          Butstart.Enabled = True
                                          Butstop.Enabled = False
                                      End Sub)
        ' An empty list only restores the buttons.
        If Count = 0 Then
            Invoke(done)
            Exit Sub
        End If

        ' PBtotal steps once per row, whether the file was wiped, failed or was missing, so it
        ' ends at its Maximum.
        Invoke(New MethodInvoker(Sub() PBtotal.Maximum = Count))
        ' Read once before the loop so every file uses the same pass count and flag.
        MaxPass = CBRename.Checked
        NUDPas = CInt(NUD.Value)
        ' A copy of the rows: wiped rows leave the list during the loop, and Mono's item collection
        ' does not hand out a copy of its own.
        For Each LVI As ListViewItem In LV.Items.Cast(Of ListViewItem).ToArray()
            Invoke(New MethodInvoker(Sub() PBfile.Value = 0))
            FP = LVI.Text
            ' A path that no longer exists is skipped and its row stays.
            If IO.File.Exists(FP) Then
                Try
                    Select Case Method
                        ' Level.First deletes without overwrite passes, so PBfile does not move
                        ' for it.
                        Case Level.First : FileWiper.DeleteFile(FP, MaxPass)
                        Case Level.Second : Delete3kB(FP, NUDPas, MaxPass)
                        Case Level.Third : Delete3kBR(FP, NUDPas, MaxPass)
                        Case Level.Fourth : Delete3kBDoD(FP, NUDPas, MaxPass)
                    End Select
                    ' Only a file that was wiped and deleted loses its row; on an error the
                    ' message is shown and the row stays for another try.
                    Invoke(New MethodInvoker(AddressOf LVI.Remove))
                Catch ex As Exception
                    Invoke(New MethodInvoker(Sub() UiHelper.ShowError(ex.Message)))
                End Try

            End If
            Invoke(New MethodInvoker(AddressOf PBtotal.PerformStep))
        Next
        Invoke(done)
    End Sub

    ''' <summary>
    ''' Writes the zero buffer over the file once per pass, then deletes it; for Pass = 3, PBfile
    ''' gets Maximum 3 and three steps.
    ''' </summary>
    Private Sub Delete3kB(ByVal Filepath As String, ByVal Pass As Integer, Maxpass As Boolean)
        Invoke(New MethodInvoker(Sub() PBfile.Maximum = Pass))
        For i = 1 To Pass
            FileWiper.Overwrite(Filepath, Sizeof1kB)
            Invoke(New MethodInvoker(AddressOf PBfile.PerformStep))
        Next
        FileWiper.DeleteFile(Filepath, Maxpass)
    End Sub

    Private Sub Delete3kBR(ByVal Filepath As String, ByVal Pass As Integer, Maxpass As Boolean)
        Invoke(New MethodInvoker(Sub() PBfile.Maximum = Pass))
        For i = 1 To Pass
            RND.NextBytes(SizeOf1kR)
            FileWiper.Overwrite(Filepath, SizeOf1kR)
            Invoke(New MethodInvoker(AddressOf PBfile.PerformStep))
        Next
        FileWiper.DeleteFile(Filepath, Maxpass)
    End Sub

    Private Sub Delete3kBDoD(ByVal Filepath As String, ByVal Pass As Integer, Maxpass As Boolean)
        ' Each pass writes three buffers: zero, &HFF, then random. For Pass = 2 that is six
        ' writes, and Maximum = 6 matches the six steps.
        Invoke(New MethodInvoker(Sub() PBfile.Maximum = Pass * 3))
        For i = 1 To Pass
            FileWiper.Overwrite(Filepath, Sizeof1kB)
            Invoke(New MethodInvoker(AddressOf PBfile.PerformStep))
            FileWiper.Overwrite(Filepath, Sizeof1kFF)
            Invoke(New MethodInvoker(AddressOf PBfile.PerformStep))
            RND.NextBytes(SizeOf1kR)
            FileWiper.Overwrite(Filepath, SizeOf1kR)
            Invoke(New MethodInvoker(AddressOf PBfile.PerformStep))
        Next
        FileWiper.DeleteFile(Filepath, Maxpass)
    End Sub

    Private Sub KDBAdd_Click(sender As Object, e As EventArgs) Handles KDBAdd.Click
        ' A plain click opens the dropdown that holds the add-file and add-folder items.
        KDBAdd.PerformDropDown()
    End Sub

    Private Sub AddFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIAddFile.Click
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            For Each S As String In OpenFileDialog.FileNames
                AddFile(S)
            Next
        End If
    End Sub

    Private Sub AddFolder(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIAddFolder.Click
        If FolderBrowserDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            AddFolder(FolderBrowserDialog2.SelectedPath)
        End If
    End Sub

    ''' <summary>
    ''' Duplicates are not checked, so the same path can be listed twice; the second column is the
    ''' size text from FileInfo.Length.
    ''' </summary>
    Private Sub AddFile(ByVal File As String)
        Dim lvi As ListViewItem = LV.Items.Add(File)
        lvi.SubItems.Add(UiHelper.FormatSize(New IO.FileInfo(File).Length))
    End Sub

    Private Sub AddFolder(ByVal Folder As String)
        ' Lists every file in the folder and all its subfolders; the folders themselves are not
        ' listed.
        For Each File As String In IO.Directory.GetFiles(Folder, "*.*", SearchOption.AllDirectories)
            AddFile(File)
        Next
    End Sub

    Private Sub RemoveItems(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel.Click
        UiHelper.RemoveSelected(LV, UiHelper.ByteUnit.KB)
    End Sub

    Private Sub LV_DragDropEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LV.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop, True) = True Then
            ' Allow files to be copied
            e.Effect = DragDropEffects.Copy
        Else
            ' No other data is allowed
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub LV_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LV.DragDrop
        For Each Str As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
            ' A dropped path that is not a folder is added as a file without the existence check
            ' used by LoadFiles.
            If IO.Directory.Exists(Str) Then AddFolder(Str) Else AddFile(Str)
        Next
    End Sub

    Private Sub MethodClick(ByVal sender As Object, ByVal e As EventArgs) Handles RBQuick.CheckedChanged, RBZero.CheckedChanged, RBRandom.CheckedChanged, RBUSDoD.CheckedChanged
        With CType(sender, ComponentFactory.Krypton.Toolkit.KryptonRadioButton)
            ' All four buttons share this handler, and the button being unchecked fires it as
            ' well, so only the event with Checked True acts; the chain then reads whichever
            ' button is checked.
            If .Checked Then
                If RBQuick.Checked Then
                    Me.Method = Level.First
                ElseIf RBZero.Checked Then
                    Me.Method = Level.Second
                ElseIf RBRandom.Checked Then
                    Me.Method = Level.Third
                ElseIf RBUSDoD.Checked Then
                    Me.Method = Level.Fourth
                End If
            End If
        End With
    End Sub

    Private Sub NUD_EnabledChanged(sender As Object, e As EventArgs) Handles RBQuick.CheckedChanged
        ' The quick method makes no passes, so the pass count controls are disabled while it is
        ' chosen.
        LPass.Enabled = Not RBQuick.Checked
        NUD.Enabled = Not RBQuick.Checked
    End Sub

    Public Sub DestroyForm(e As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    Public Sub InitForm(e As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Public Function IDForm() As String Implements IMenuVisitor.GetName
        Return "SecureDelete.MainForm"
    End Function
End Class
