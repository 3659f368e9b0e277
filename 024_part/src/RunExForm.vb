' A dialog that runs a chosen file with an optional program, extra parameters, window style and
' process priority. It remembers these choices per file name in the registry. A target path
' arrives from the command line or by drag and drop, and LoadPrivativeTarget fills the combo boxes
' from the file association and the saved settings. CbBCommand_TextChanged then rebuilds the
' command line whenever an input changes. Butrun_Click saves the settings through SaveArg, starts
' the command with Shell and, if requested, changes the new process's priority.
Imports ComponentFactory.Krypton.Toolkit
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.Win32

Friend NotInheritable Class RunExForm
    Implements IMenuVisitor

    ''' <summary>
    ''' Full path of the file being run; it is substituted for %1 and used to name the settings key.
    ''' </summary>
    Dim Curfilepath As String

    ''' <summary>
    ''' Settings for the current file name; it is assigned only in LoadPrivativeTarget, so the
    ''' delete handlers and SaveArg rely on a target having been loaded first.
    ''' </summary>
    Private RunExRMenu As ContextMenuSettings

    ''' <summary>
    ''' In-memory copy of one RunEx registry key: history lists for parameters, programs and
    ''' commands, plus the default command, priority index and window style index.
    ''' </summary>
    Private NotInheritable Class ContextMenuSettings
        Private Const DefaultPriority As Integer = 3
        Private Const DefaultWindowStyle As Integer = 1

        ''' <summary>
        ''' The arrays start empty rather than Nothing, so AppendTo and the combo boxes' AddRange
        ''' can use them directly.
        ''' </summary>
        Public Parameters() As String = {}
        Public Programs() As String = {}
        Public Commands() As String = {}
        Public DefaultCommand As String = ""
        Public Priority As Integer = DefaultPriority
        Public WindowStyle As Integer = DefaultWindowStyle

        Public Shared Function Load(ByVal RegPoint As RegistryKey) As ContextMenuSettings
            Dim R As New ContextMenuSettings
            R.Parameters = RegistryHelper.GetValue(RegPoint, "Parameter", New String() {})
            R.Programs = RegistryHelper.GetValue(RegPoint, "Program", New String() {})
            R.Commands = RegistryHelper.GetValue(RegPoint, "Command", New String() {})
            ' The empty value name reads the key's unnamed default value.
            R.DefaultCommand = CStr(RegPoint.GetValue("", ""))
            R.Priority = CInt(RegPoint.GetValue("Priority", 3))
            R.WindowStyle = CInt(RegPoint.GetValue("WindowStyle", 1))
            Return R
        End Function

        Public Sub AddParameter(ByVal x As String)
            AppendTo(Me.Parameters, x)
        End Sub

        Public Sub AddProgram(ByVal x As String)
            AppendTo(Me.Programs, x)
        End Sub

        Public Sub AddCommand(ByVal x As String)
            AppendTo(Me.Commands, x)
        End Sub

        Public Sub ClearParameters()
            Parameters = New String() {}
        End Sub

        Public Sub ClearPrograms()
            Programs = New String() {}
        End Sub

        Public Sub ClearCommands()
            Commands = New String() {}
        End Sub

        ''' <summary>
        ''' ByRef is needed because ReDim Preserve replaces the array with a new one. For example, a
        ''' two-item array is redimensioned to upper bound 2, which gives three slots, and x goes
        ''' into index 2. An entry that is already present, compared case-sensitively, is skipped.
        ''' </summary>
        Private Shared Sub AppendTo(ByRef target As String(), ByVal x As String)
            If Not target.Contains(x) Then
                ReDim Preserve target(target.Length)
                target(target.Length - 1) = x
            End If
        End Sub

        ''' <summary>
        ''' Arrays are written as multi-string values, and the two Integer settings are written as
        ''' DWORD values inferred from their type.
        ''' </summary>
        Public Sub Save(ByVal RegPoint As RegistryKey)
            RegPoint.SetValue("Parameter", Parameters, RegistryValueKind.MultiString)
            RegPoint.SetValue("Program", Programs, RegistryValueKind.MultiString)
            RegPoint.SetValue("Command", Commands, RegistryValueKind.MultiString)
            RegPoint.SetValue("", DefaultCommand, RegistryValueKind.String)
            RegPoint.SetValue("Priority", Priority)
            RegPoint.SetValue("WindowStyle", WindowStyle)
        End Sub

    End Class

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = ShellUiResources.AppIcon

        ContextHelper1.ApplyTexts()
        FormLayout1.Arrange()
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)

        ' Index 3 is the priority entry that Butrun_Click leaves unchanged, and window style index
        ' 1 casts to AppWinStyle.NormalFocus.
        Me.CbBpri.SelectedIndex = 3
        Me.CbBwinstyle.SelectedIndex = 1

        Dim args = CommandLineLauncher.Context.CommandLine

        ' The second command-line item is taken as the file to run; the settings must load before
        ' the command text is built from them.
        If args.Length >= 2 Then
            Curfilepath = args(1)
            Call LoadPrivativeTarget()
            CbBCommand_TextChanged(Nothing, Nothing)
        End If

    End Sub

    Private Sub RunExForm_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop, True) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub RunExForm_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' Only the first dropped file is used.
        Curfilepath = (CType(e.Data.GetData(DataFormats.FileDrop), String()))(0)

        If Curfilepath.EndsWith(".lnk", StringComparison.CurrentCultureIgnoreCase) Then
            'this is shortcut file, so resolve it
            Dim lnk As New ShellLink(Curfilepath)
            ' The shortcut's target replaces the .lnk path, so settings and the command apply to
            ' the real file.
            Curfilepath = lnk.TargetPath
        End If

        Call LoadPrivativeTarget()
        Call CbBCommand_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub ButCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butcancel.Click
        Me.Close()
    End Sub

    Private Sub Buthelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Buthelp.Click
        HelpLauncher.ShowHelp("MenuItems")
    End Sub

    Private Sub Butprogsl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butprogsl.Click
        If Me.OpenFileDialog1.ShowDialog = DialogResult.OK Then
            CbBProgram.Text = """" & Me.OpenFileDialog1.FileName & """"
        End If
    End Sub

    Private Sub BDeleteParam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BDeleteParam.Click
        RunExRMenu.ClearParameters()
        CbBParameter.Items.Clear()
    End Sub

    Private Sub BDeleteProgram_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BDeleteProgram.Click
        RunExRMenu.ClearPrograms()
        CbBProgram.Items.Clear()
    End Sub

    Private Sub BDeleteCmd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BDeleteCmd.Click
        RunExRMenu.ClearCommands()
        CbBCommand.Items.Clear()
    End Sub

    Private Sub LoadPrivativeTarget()
        CbBParameter.Items.Clear()
        CbBProgram.Items.Clear()
        CbBCommand.Items.Clear()

        Me.TP.Text = Me.Curfilepath

        ' ToBitmap makes a separate image, so the icon can be disposed right after.
        Dim i As Icon = (New ShellFileInfo(Me.Curfilepath)).Icon(False)
        If i IsNot Nothing Then
            Me.TP.Values.Image = i.ToBitmap
            i.Dispose()
        End If


        Dim ext As String
        Try
            ext = IO.Path.GetExtension(Me.Curfilepath)
        Catch
            ext = ""
        End Try

        ' The associated executable, when found, is listed first and selected, ahead of any saved
        ' programs.
        Dim PN = (New ShellFileInfo(ext)).AssociatedExecutable
        If PN.Length > 0 Then
            CbBProgram.Items.Add(PN)
            CbBProgram.SelectedIndex = 0
        End If

        Dim p As RegistryKey
        ' Settings are keyed by file name alone, so files with the same name in different folders
        ' share one history.
        p = RegistryHelper.OpenKeyWithAccess(ContextMenuRegistryPaths.SettingsKey & "\RunEx\" & Path.GetFileName(Curfilepath), True)
        If p Is Nothing Then
            RunExRMenu = New ContextMenuSettings
        Else
            RunExRMenu = ContextMenuSettings.Load(p)
            p.Close()
        End If

        CbBParameter.Items.AddRange(RunExRMenu.Parameters)
        CbBProgram.Items.AddRange(RunExRMenu.Programs)
        For Each cmt As String In RunExRMenu.Commands
            ' Commands are stored with the path as %1. For example, a saved notepad.exe "%1"
            ' becomes notepad.exe "C:\a.txt" for C:\a.txt.
            CbBCommand.Items.Add(cmt.Replace("%1", Me.Curfilepath))
        Next

        Me.CbBpri.SelectedIndex = RunExRMenu.Priority
        Me.CbBwinstyle.SelectedIndex = RunExRMenu.WindowStyle
    End Sub

    Private Sub SaveArg()
        If CBsaveparam.Checked Then
            Dim R As String = CbBParameter.Text
            If R.Length > 0 Then RunExRMenu.AddParameter(R)
        End If

        If CBprog.Checked Then
            ' The program is remembered only while a custom program is in use.
            If CBsaveprog.Checked Then
                Dim R = CbBProgram.Text
                If R.Length > 0 Then RunExRMenu.AddProgram(R)
            End If
        End If

        If CBsavecmd.Checked Then
            ' The current path is turned back into %1 so the saved command can be reused for
            ' another file of the same name.
            Dim R = CbBCommand.Text.Replace(Me.Curfilepath, "%1")
            If R.Length > 0 Then RunExRMenu.AddCommand(R)
        End If

        ' The default command is stored as typed, with the full path and not with %1.
        If CBcmddf.Checked Then RunExRMenu.DefaultCommand = CbBCommand.Text

        RunExRMenu.Priority = Me.CbBpri.SelectedIndex
        RunExRMenu.WindowStyle = Me.CbBwinstyle.SelectedIndex

        ' CreateKey opens or creates the per-file key; Priority and WindowStyle are saved on every
        ' run.
        Dim regp = RegistryHelper.CreateKey(ContextMenuRegistryPaths.SettingsKey & "\RunEx\" & Path.GetFileName(Me.Curfilepath))
        Call RunExRMenu.Save(regp)
        regp.Close()
    End Sub

    Private Sub CbBCommand_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBParameter.TextChanged, CbBProgram.TextChanged, CBprog.CheckedChanged, CBpasspath.CheckedChanged
        Dim ParameterText = CbBParameter.Text

        If ParameterText.Length > 0 Then
            ParameterText = " " & ParameterText
        End If

        Dim Commandtext As String
        ' With a custom program, %1 in its text is replaced by the unquoted path. Otherwise, if
        ' CBpasspath is checked, the quoted path is appended. For example, notepad.exe with
        ' parameter /p gives notepad.exe "C:\a.txt" /p.
        If CBprog.Checked Then
            'not natural app
            Commandtext = CbBProgram.Text
            If Commandtext.Contains("%1") Then
                'reserver path char
                Commandtext = Commandtext.Replace("%1", Me.Curfilepath)
            Else
                If CBpasspath.Checked Then
                    Commandtext = Commandtext & " """ & Me.Curfilepath & """"
                End If
            End If
        Else
            'natural app
            Commandtext = """" & Me.Curfilepath & """"
        End If

        CbBCommand.Text = Commandtext & ParameterText
    End Sub

    Private Sub Butrun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butrun.Click
        Dim Pro As Integer
        ' Settings are saved before launching, so they persist even if Shell fails.
        Call SaveArg()
        Try
            ' Shell returns the new process ID, and the window style combo index is cast directly
            ' to AppWinStyle.
            Pro = Interaction.Shell(CbBCommand.Text, CType(CbBwinstyle.SelectedIndex, AppWinStyle))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try

        ' A zero ID means no process to adjust, and index 3 keeps the priority the process started
        ' with.
        If Pro > 0 AndAlso CbBpri.SelectedIndex <> 3 Then
            Dim prog As Process = Nothing
            Try
                prog = Process.GetProcessById(Pro)
            Catch ex As ArgumentException
                ' The process has already exited, so there is nothing to adjust.
            End Try
            If prog IsNot Nothing Then
                ' Combo indexes map from highest to lowest priority: 0 RealTime, 1 High, 2
                ' AboveNormal, 4 BelowNormal, 5 Idle.
                Select Case CbBpri.SelectedIndex
                    Case 0 : prog.PriorityClass = ProcessPriorityClass.RealTime
                    Case 1 : prog.PriorityClass = ProcessPriorityClass.High
                    Case 2 : prog.PriorityClass = ProcessPriorityClass.AboveNormal
                    Case 4 : prog.PriorityClass = ProcessPriorityClass.BelowNormal
                    Case 5 : prog.PriorityClass = ProcessPriorityClass.Idle
                End Select
            End If
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Visit and Leave do nothing, so the form keeps no state through the menu visitor; its
    ''' settings live in the registry instead.
    ''' </summary>
    Private Sub LoadState(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub SaveState(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    ''' <summary>
    ''' A fixed identifier for this form, returned to the visitor registry.
    ''' </summary>
    Private Function GetFormName() As String Implements IMenuVisitor.GetName
        Return "RTShellExt.RunExForm"
    End Function
End Class
