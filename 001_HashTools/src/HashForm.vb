' Computes a checksum of one file on a background thread and shows it as text. The constructor
' restores options from the command line and the settings registry key, and if a path was given it
' shows it and starts hashing at once. Start runs Calculate on the worker thread, which stores the
' hash or an error message in result and marshals FinishCalculation back to the UI thread. result
' keeps the raw text so the lower-case box can switch the display back and forth, and closing the
' form saves the options.
Imports MineLor
Imports System.Drawing
Imports System.Threading
Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' Giao diện chính
''' </summary>
Partial Friend NotInheritable Class HashForm
    Implements IMenuVisitor

    ''' <summary>
    ''' File cần tính
    ''' </summary>
    Private filePath As String
    ''' <summary>
    ''' Trình báo lỗi
    ''' </summary>
    Private errorReporter As c.c.ErrorNotifier = New c.c.ErrorNotifier
    ''' <summary>
    ''' Thuật toán băm
    ''' </summary>
    Private algorithm As MineLor.HashAlgorithm
    ''' <summary>
    ''' Chuối tính
    ''' </summary>
    Private worker As Thread
    ''' <summary>
    ''' Kết quả
    ''' </summary>
    Private result As String

    Public Sub New()
        InitializeComponent()
        Me.TextProvider.LoadTexts()
        Me.TextProvider.ApplyTexts()
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        Me.CbBMethod.Items.AddRange([Enum].GetNames(GetType(MineLor.HashAlgorithm)))
        'Đọc sốc Regs
        Dim args As CommandLineArgs = New CommandLineArgs(Program.GetApplication.CommandLine)
        ' index counts leading switches so the path is read from the first argument after them;
        ' only /HA as the first argument is handled, e.g. "/HA=MD5 C:\a.txt" gives index 1 and the
        ' path C:\a.txt.
        Dim index As Integer
        If args.HasName(SettingNames.HashArgument) Then
            index += 1
            Try
                ' The combo holds the enum names in value order, so casting the parsed value to
                ' Integer matches a list position only while the enum values run 0, 1, 2 and so
                ' on. A bad name is ignored and leaves the selection at -1.
                Me.CbBMethod.SelectedIndex = DirectCast([Enum].Parse(GetType(MineLor.HashAlgorithm), args.GetValue(SettingNames.HashArgument), True), Integer)
            Catch
            End Try
        End If
        Dim settingsKey As Microsoft.Win32.RegistryKey = Program.GetApplication.Settings.Key
        ' The selection is still -1 when /HA was missing or unparsable, so the stored algorithm
        ' index is used instead.
        If Me.CbBMethod.SelectedIndex < 0 Then
            Me.CbBMethod.SelectedIndex = RegistryHelper.GetValue(settingsKey, SettingNames.HashAlgorithmKey, 0, 0, 5)
        End If
        Me.CBAutoHash.Checked = RegistryHelper.GetValue(Of Boolean)(settingsKey, "AutoHash", False)
        Me.CBAutoCopy.Checked = RegistryHelper.GetValue(Of Boolean)(settingsKey, "AutoCopy", False)
        Me.CBLower.Checked = RegistryHelper.GetValue(Of Boolean)(settingsKey, "LowerCase", False)
        settingsKey = Nothing
        If Program.GetApplication.CommandLine.Length > index Then Me.filePath = IO.Path.GetFullPath(Program.GetApplication.CommandLine(index))
        ' Hashing starts here whether or not AutoHash is checked; Start itself reports a missing
        ' file.
        If Me.filePath IsNot Nothing Then
            Refresh()
            Start()
        End If
    End Sub

    Private Sub MainForm_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop, True) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub MainForm_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragDrop
        ' Only the first dropped file is used, and filePath is replaced even when that path does
        ' not exist.
        Me.filePath = CType(e.Data.GetData(DataFormats.FileDrop), String())(0)
        If IO.File.Exists(Me.filePath) Then
            ' A shortcut is swapped for its target, so the target is hashed rather than the .lnk
            ' file.
            If Me.filePath.EndsWith(".lnk", StringComparison.CurrentCultureIgnoreCase) Then
                Dim shortcut As c.ShellLink = New c.ShellLink(Me.filePath)
                Me.filePath = shortcut.TargetPath
            End If
            Me.Refresh()
            If Me.CBAutoHash.Checked Then Me.Start()
        End If
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        'Lưu Regs
        Dim settingsKey As Microsoft.Win32.RegistryKey = Program.GetApplication.Settings.Key
        settingsKey.SetValue("HashAlgorithm", Me.CbBMethod.SelectedIndex)
        settingsKey.SetValue("AutoHash", Me.CBAutoHash.Checked)
        settingsKey.SetValue("AutoCopy", Me.CBAutoCopy.Checked)
        settingsKey.SetValue("LowerCase", Me.CBLower.Checked)
        settingsKey = Nothing
        If Me.worker IsNot Nothing Then Me.worker.Abort()
        MyBase.OnFormClosed(e)
    End Sub

    ''' <summary>
    ''' Làm mới giao diện
    ''' </summary>
    Private Sub Refresh()
        Me.HPath.Text = Me.filePath
        Using ic As Icon = New ShellFileInfo(Me.filePath).Icon(False)
            If ic IsNot Nothing Then Me.HPath.Values.Image = ic.ToBitmap
        End Using
    End Sub

    Private Sub CbBMethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbBMethod.SelectedIndexChanged
        Me.algorithm = CType(Me.CbBMethod.SelectedIndex, MineLor.HashAlgorithm)
    End Sub

    Private Sub BStop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BStop.Click
        If Me.worker IsNot Nothing Then
            Me.worker.Abort()
            Me.BStart.Enabled = True
            Me.BStop.Enabled = False
        End If
    End Sub

    Private Sub BStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BStart.Click
        Start()
    End Sub

    Private Sub BCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCopy.Click
        If Not String.IsNullOrEmpty(Me.TBcs.Text) Then
            Clipboard.SetText(Me.TBcs.Text)
        End If
    End Sub

    ''' <summary>
    ''' Bắt đầu hash
    ''' </summary>
    Private Sub Start()
        If String.IsNullOrEmpty(Me.filePath) OrElse Not IO.File.Exists(Me.filePath) Then
            errorReporter.ShowError(Me.HPath, c.ErrorKind.NotFound)
            ' Negative padding shifts the error icon left by its own width plus 3 pixels.
            errorReporter.SetIconPadding(Me.HPath, -3 - errorReporter.Icon.Width)
        Else
            errorReporter.Clear()
            Me.algorithm = CType(Me.CbBMethod.SelectedIndex, MineLor.HashAlgorithm)
            Me.TBcs.Text = "Calculating ..."
            Me.BStart.Enabled = False
            Me.BStop.Enabled = True
            ' A previous run is aborted and joined first, so no two workers write result at the
            ' same time.
            If Me.worker IsNot Nothing AndAlso Me.worker.IsAlive Then
                Me.worker.Abort()
                Me.worker.Join()
            End If
            Me.worker = New Thread(AddressOf Me.Calculate)
            Me.worker.Start()
        End If
    End Sub

    ''' <summary>
    ''' Công việc tính Hash
    ''' </summary>
    Private Sub Calculate()
        Try
            Me.result = Global.c.FileHash.Compute(Me.filePath, Me.algorithm)
        Catch ex As Exception
            ' On failure the exception message goes into result and is then shown and copied
            ' exactly like a hash.
            Me.result = ex.Message
        End Try
        ' Invoke needs a window handle, and a hash started from the constructor can finish before
        ' the form is shown, so the thread polls every 200 ms until the handle exists.
        Do Until Me.IsHandleCreated
            Threading.Thread.Sleep(200)
        Loop
        Me.Invoke(New MethodInvoker(AddressOf Me.FinishCalculation)) 'Cập nhật giao diện
    End Sub

    ''' <summary>
    ''' Kết thúc tính Hash
    ''' </summary>
    Private Sub FinishCalculation()
        ' Lower-casing changes only the displayed text; result keeps its original case for
        ' CbBLowerCase_CheckedChanged.
        If Me.CBLower.Checked Then
            Me.TBcs.Text = Me.result.ToLower
        Else
            Me.TBcs.Text = Me.result
        End If
        Me.BStart.Enabled = True
        Me.BStop.Enabled = False
        If Me.CBAutoCopy.Checked Then Clipboard.SetText(Me.TBcs.Text)
    End Sub

    Private Sub CbBLowerCase_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBLower.CheckedChanged
        ' result is Nothing until the first hash finishes, so toggling the box before then changes
        ' nothing.
        If Me.result IsNot Nothing Then
            If Me.CBLower.Checked Then
                Me.TBcs.Text = Me.result.ToLower
            Else
                Me.TBcs.Text = Me.result
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both IMenuVisitor callbacks are empty; only GetName returns a value, the fixed ID
    ''' "Checksum.MainForm".
    ''' </summary>
    Private Sub IAboutCB(ByVal arg As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    Private Sub IShutdown(ByVal arg As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Function IHelpId() As String Implements IMenuVisitor.GetName
        Return "Checksum.MainForm"
    End Function
End Class
