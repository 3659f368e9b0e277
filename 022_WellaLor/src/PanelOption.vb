' A settings page that points the program's registry access at offline Windows hive files loaded
' into the live registry, and records every registry change as readable text, a .reg file, a batch
' script or a VBScript. The hive files are mounted under HKLM\SYSTEM_RT, HKLM\SOFTWARE_RT and
' HKU\RT. Dct checks that the chosen hives are mounted before CBhive switches RegistryHelper2 over
' to those roots. While recording is on, RegistryHelper2 calls the RecAdd overloads, which store
' each change in RL and append it to TBRec in the current format. PWR rebuilds the whole text from
' RL whenever the format changes or a reload or clear is asked for.
Option Explicit On
Option Strict On
Imports System.IO
Imports Microsoft.Win32

Partial Friend NotInheritable Class PanelOption
    Implements IOptionsPage

    ''' <summary>
    ''' Message templates picked by index: 1 when a hive is already mounted, 2 when a hive is not
    ''' mounted, 3 when the Windows or system folder is missing, and 4 when enabling offline mode
    ''' fails. Entries 1 and 2 carry a {0} placeholder that is replaced with a HiveStrings entry.
    ''' </summary>
    Private CommonStrings As String() = New String() {"Xong rồi", _
        "Bạn đã LOAD {0} rồi . UNLOAD {0} trước khi LOAD lại", _
        "{0} chưa được LOAD thành công . Thử UNLOAD rồi LOAD lại", _
        "Không tìm thấy thư mục Windows hoặc System", _
        "Có lỗi trong quá trình LOAD , chương trình sẽ chạy không đúng , bạn bỏ chọn 'đọc và chấp nhận ...' , thử LOAD lại"}
    ''' <summary>
    ''' Hive display names indexed 0 = system, 1 = software, 2 = user hive, matching the order of
    ''' the CBst, CBsw and CBnt checks.
    ''' </summary>
    Private HiveStrings As String() = New String() {"SYSTEM", "SOFTWARE", "NTUSER.DAT"}
    ''' <summary>
    ''' Every recorded change in arrival order; PWR re-renders TBRec from this list, so it is the
    ''' source of truth for the recording text.
    ''' </summary>
    Private RL As New List(Of ChangeRecord)
    ''' <summary>
    ''' Created on the first save click and then reused for every later click.
    ''' </summary>
    Private objtcex As ReportDialog

    ''' <summary>
    ''' InitializeComponent must run first, because every later call touches designer-created
    ''' controls. The message array is passed to ResourceHelper.LoadStrings under this page's
    ''' resource key.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.BannerControl1.ApplyTexts()
        Me.ContentPanel21.ApplyLayout()
        ResourceHelper.LoadStrings(CommonStrings, "WellaLor.PanelOption.Strings")
        AddHandler Me.LLbReset.Click, AddressOf Me.LLbReset_Click
    End Sub

    ''' <summary>
    ''' Copies the stored settings into the controls. Each assignment can raise the matching
    ''' CheckedChanged or SelectedIndexChanged handler, which writes the same value back to
    ''' AppSettings.
    ''' </summary>
    Private Sub PanelMoreTw_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CBForceSet.Checked = AppSettings.ForceSet
        Me.CBConvertToES.Checked = AppSettings.ConvertToES
        Me.CbBRecType.SelectedIndex = AppSettings.RecordType
        Me.CBIngoreWinVer.Checked = AppSettings.IgnoreWinVer
        If Not AppSettings.IgnoreWinVer Then
            AppSettings.HardwareTweaks.Refresh(False)
        End If

        ' Index 1 selects case 2 in dtx, the "Documents and Settings" user-profile layout; the
        ' drive combo may still be empty at this point.
        Me.CbBWinVer.SelectedIndex = 1
        For Each C As DriveInfo In DriveInfo.GetDrives
            ' Not binds before And, so this is (Not type) And 5. It is zero only when bits 0 and 2
            ' are both set. Fixed (3) gives Not 3 And 5 = 4 and is listed, while CDRom (5) gives 0
            ' and is skipped. Only the drive letter is added, and dtx appends ":\" to it.
            If (Not CInt(C.DriveType) And 5) <> 0 Then Me.CbBdrive.Items.Add(C.Name.Chars(0))
        Next

    End Sub

    Private Sub LLbsave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LLbsave.Click
        If Me.objtcex Is Nothing Then Me.objtcex = New ReportDialog
        CType(Me.objtcex, Form).ShowDialog()
    End Sub

    Private Sub LLbResetCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LLbResetCache.Click
        ' Deletes the program's cached-settings key under HKEY_CURRENT_USER through
        ' RegistryHelper2.
        RegistryHelper2.DeleteKey("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\CachedSettings")
    End Sub

    Private Sub CBForceSetChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBForceSet.CheckedChanged
        AppSettings.ForceSet = Me.CBForceSet.Checked
    End Sub

    Private Sub CBConvertToESCheckChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBConvertToES.CheckedChanged
        AppSettings.ConvertToES = Me.CBConvertToES.Checked
    End Sub

    Private Sub CBIngoreWinVerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBIngoreWinVer.CheckedChanged
        AppSettings.IgnoreWinVer = Me.CBIngoreWinVer.Checked
    End Sub

    ''' <summary>
    ''' Flips RegistryHelper2's all-users flag, then refreshes the main view so it rereads values
    ''' under the new scope.
    ''' </summary>
    Private Sub CBAllUser_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBalluser.CheckedChanged
        RegistryHelper2.AllUsers = Me.CBalluser.Checked
        CType(CType(AppContext.MainForm, MainFormHost).MainView, MainFormView).RefreshView(True)
    End Sub

    Private Sub ButreWin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButWindir.Click
        If Me.FBD.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.TBWinDir.Text = Me.FBD.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Choosing a system folder also derives both hive file paths, for example
    ''' "D:\Windows\system32" gives "D:\Windows\system32\config\software" and "...\config\system".
    ''' </summary>
    Private Sub ButreSysDir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButSysDir.Click
        If Me.FBD.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim Dir As String = Me.FBD.SelectedPath
            Me.TBSysDir.Text = Dir
            Me.TBsoftware.Text = Dir & "\config\software"
            Me.TBsystem.Text = Dir & "\config\system"
        End If
    End Sub

    Private Sub ButProgDir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButProgDir.Click
        If Me.FBD.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.TBProgDir.Text = Me.FBD.SelectedPath
        End If
    End Sub

    Private Sub ButreSw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butsoftware.Click
        ' An empty filter lists every file, which is needed because the hive files (software,
        ' system, NTUSER.DAT) are picked by path rather than by a shared extension.
        Me.[OF].Filter = ""
        If Me.[OF].ShowDialog = DialogResult.OK Then
            Me.TBsoftware.Text = Me.[OF].FileName
        End If
    End Sub

    Private Sub ButreSt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butsystem.Click
        Me.[OF].Filter = ""
        If Me.[OF].ShowDialog = DialogResult.OK Then
            Me.TBsystem.Text = Me.[OF].FileName
        End If
    End Sub

    Private Sub ButreNtuser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butntuser.Click
        Me.[OF].Filter = ""
        If Me.[OF].ShowDialog = DialogResult.OK Then
            Me.TBntuser.Text = Me.[OF].FileName
        End If
    End Sub

    ''' <summary>
    ''' Unchecking CBhive raises its CheckedChanged only if it was checked, and in that case
    ''' RegistryHelper2 roots are reset to the live registry.
    ''' </summary>
    Private Sub ButUnload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butunload.Click
        RegistryHelper2.UnloadHives()
        Me.CBhive.Checked = False
    End Sub

    ''' <summary>
    ''' Mounts each checked hive file under its fixed mount point. A hive whose mount key already
    ''' exists is skipped with a message, so it is never loaded twice; the others are loaded
    ''' independently of one another.
    ''' </summary>
    Private Sub ButLoadRegIntoReg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butload.Click
        If Me.CBst.Checked Then
            ' An existing HKLM\SYSTEM_RT key is taken to mean the system hive is already loaded.
            If HiveMounted(Registry.LocalMachine, "SYSTEM_RT") Then
                MessageBox.Show(Me.CommonStrings(1).Replace("{0}", Me.HiveStrings(0)))
            Else
                RegistryHelper.LoadHive(RegistryHive.LocalMachine, "SYSTEM_RT", Me.TBsystem.Text)
            End If
        End If

        If Me.CBsw.Checked Then
            If HiveMounted(Registry.LocalMachine, "SOFTWARE_RT") Then
                MessageBox.Show(Me.CommonStrings(1).Replace("{0}", Me.HiveStrings(1)))
            Else
                RegistryHelper.LoadHive(RegistryHive.LocalMachine, "SOFTWARE_RT", Me.TBsoftware.Text)
            End If
        End If

        If Me.CBnt.Checked Then
            ' The user hive goes under HKEY_USERS rather than HKLM, and it is mounted as RT.
            If HiveMounted(Registry.Users, "RT") Then
                MessageBox.Show(Me.CommonStrings(1).Replace("{0}", Me.HiveStrings(2)))
            Else
                RegistryHelper.LoadHive(RegistryHive.Users, "RT", Me.TBntuser.Text)
            End If
        End If

    End Sub

    Private Sub CbBdrive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBdrive.SelectedIndexChanged
        dtx()
    End Sub

    Private Sub CbBwinVer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBWinVer.SelectedIndexChanged
        dtx()
    End Sub

    ''' <summary>
    ''' Fills every path box from the selected drive letter and Windows version. A drive "D" gives
    ''' "D:\Windows", "D:\Windows\system32" and "D:\Program Files", plus the two config hive paths.
    ''' </summary>
    Private Sub dtx()

        Me.TBWinDir.Text = Me.CbBdrive.Text & ":\Windows"
        Me.TBSysDir.Text = Me.CbBdrive.Text & ":\Windows\system32"
        Me.TBProgDir.Text = Me.CbBdrive.Text & ":\Program Files"

        Me.TBsoftware.Text = Me.CbBdrive.Text & ":\Windows\system32\config\software"
        Me.TBsystem.Text = Me.CbBdrive.Text & ":\Windows\system32\config\system"

        ' SelectedIndex 0 to 2 maps to cases 1 to 3 and the "Documents and Settings" profile, and
        ' index 3 maps to case 4 and "Users". A combo with no selection (-1 becomes 0), or any
        ' higher index, leaves TBntuser unchanged.
        Select Case Me.CbBWinVer.SelectedIndex + 1
            Case 1, 2, 3
                Me.TBntuser.Text = Me.CbBdrive.Text & ":\Documents and Settings\Administrator\NTUSER.DAT"
            Case 4
                Me.TBntuser.Text = Me.CbBdrive.Text & ":\Users\Administrator\NTUSER.DAT"
        End Select

    End Sub

    Private Sub ButCheckregfile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butcheck.Click
        Me.Dct()
    End Sub

    ''' <summary>
    ''' Validates the offline setup and stops at the first failure, showing its message and
    ''' returning False. Folders are checked only when CBdisk is set, and each hive only when its
    ''' checkbox is set, so with nothing checked it returns True.
    ''' </summary>
    Private Function Dct() As Boolean
        If Me.CBdisk.Checked Then
            If (Not Directory.Exists(Me.TBWinDir.Text)) OrElse (Not Directory.Exists(Me.TBSysDir.Text)) Then
                MessageBox.Show(Me.CommonStrings(3))
                Return False
            End If
        End If

        If Me.CBst.Checked Then
            If Not HiveMounted(Registry.LocalMachine, "SYSTEM_RT") Then
                MessageBox.Show(Me.CommonStrings(2).Replace("{0}", Me.HiveStrings(0)))
                Return False
            End If
        End If

        If Me.CBsw.Checked Then
            If Not HiveMounted(Registry.LocalMachine, "SOFTWARE_RT") Then
                MessageBox.Show(Me.CommonStrings(2).Replace("{0}", Me.HiveStrings(1)))
                Return False
            End If
        End If

        If Me.CBnt.Checked Then
            If Not HiveMounted(Registry.Users, "RT") Then
                MessageBox.Show(Me.CommonStrings(2).Replace("{0}", Me.HiveStrings(2)))
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' A mount point counts as present when OpenSubKey returns a key. Using on a Nothing result
    ''' skips Dispose, so a missing key just yields False.
    ''' </summary>
    Private Shared Function HiveMounted(ByVal root As RegistryKey, ByVal name As String) As Boolean
        Using k As RegistryKey = root.OpenSubKey(name)
            Return k IsNot Nothing
        End Using
    End Function

    ''' <summary>
    ''' Re-entrancy guard for CBhive: true only while the handler itself is unchecking the box.
    ''' </summary>
    Private hc As Boolean

    ''' <summary>
    ''' Turns offline-hive mode on or off and pushes the choice into RegistryHelper2, TweakBinder,
    ''' the hardware tweak list and the main view, in that order.
    ''' </summary>
    Private Sub CBhiveC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBhive.CheckedChanged
        If Me.hc Then Exit Sub
        ' Validation runs only when turning on; turning off never fails.
        If Me.CBhive.Checked AndAlso (Not Me.Dct()) Then
            MessageBox.Show(Me.CommonStrings(4))
            ' Setting Checked to False raises this handler again. With hc set, that nested call
            ' exits at once instead of reconfiguring RegistryHelper2 and refreshing the views for
            ' a state that was never applied.
            Me.hc = True
            Me.CBhive.Checked = False
            Me.hc = False
            Exit Sub
        End If

        ' The flags are copied even when the mode is being turned off, so RegistryHelper2 always
        ' mirrors the checkboxes.
        RegistryHelper2.UseHive = Me.CBhive.Checked
        RegistryHelper2.UseSystemHive = Me.CBst.Checked
        RegistryHelper2.UseSoftwareHive = Me.CBsw.Checked
        RegistryHelper2.UseUserHive = Me.CBnt.Checked
        RegistryHelper2.UseHiveDisk = Me.CBdisk.Checked

        If RegistryHelper2.UseHive Then
            ' Version combo index 0 becomes WindowsVersion value 1, and so on, so the enum must
            ' follow the combo order.
            TweakBinder.TargetVersion = CType((Me.CbBWinVer.SelectedIndex + 1), WindowsVersion)
            If RegistryHelper2.UseSoftwareHive Then RegistryHelper2.SoftwareRoot = "HKEY_LOCAL_MACHINE\SOFTWARE_RT\"
            If RegistryHelper2.UseSystemHive Then
                RegistryHelper2.SystemRoot = "HKEY_LOCAL_MACHINE\SYSTEM_RT\"
                ' Builds the active control-set path from Select\Current in the mounted system
                ' hive, defaulting to 1. A value of 2 gives
                ' "HKEY_LOCAL_MACHINE\SYSTEM_RT\ControlSet002\". SystemRoot must be set on the
                ' previous line before this read.
                RegistryHelper2.ControlSetRoot = RegistryHelper2.SystemRoot & "ControlSet" & RegistryHelper2.ReadValue(RegistryHelper2.SystemRoot & "Select", "Current", 1).ToString.PadLeft(3, "0"c) & "\"
            End If
            If RegistryHelper2.UseUserHive Then RegistryHelper2.UserRoot = "HKEY_USERS\RT\"
            ' Folder overrides apply only when disk checking is on, which matches the folder check
            ' in Dct.
            If RegistryHelper2.UseHiveDisk Then
                RegistryHelper2.SystemDir = Me.TBSysDir.Text
                RegistryHelper2.WindowsDir = Me.TBWinDir.Text
                RegistryHelper2.ProgramFilesDir = Me.TBProgDir.Text
            End If
            ' These keys derive from SoftwareRoot whatever its current value is, so they follow
            ' SOFTWARE_RT only when the software hive is in use.
            RegistryHelper2.ClsidKey = RegistryHelper2.SoftwareRoot & "Classes\CLSID"
            RegistryHelper2.WinlogonKey = RegistryHelper2.SoftwareRoot & "Microsoft\Windows NT\CurrentVersion\Winlogon"
            RegistryHelper2.DirectDrawKey = RegistryHelper2.SoftwareRoot & "Microsoft\DirectDraw"
        Else
            ' Offline mode off: the target version returns to the running system's and every root
            ' returns to its default.
            TweakBinder.TargetVersion = LogFormat.CurrentVersion
            RegistryHelper2.ResetRoots()
        End If
        ' The tweak list is re-evaluated for the new roots, honouring the ignore-Windows-version
        ' setting.
        AppSettings.HardwareTweaks.Refresh(AppSettings.IgnoreWinVer)
        CType(CType(AppContext.MainForm, MainFormHost).MainView, MainFormView).RefreshView(True)
    End Sub

    ''' <summary>
    ''' Subscribes or unsubscribes all five RecAdd overloads, one per change kind, together with the
    ''' Recording flag.
    ''' </summary>
    Private Sub CBRec_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBRec.CheckedChanged
        If Me.CBRec.Checked Then
            RegistryHelper2.Recording = True
            RegistryHelper2.AddListener(New RegistryHelper2.ValueChangedHandler(AddressOf Me.RecAdd))
            RegistryHelper2.AddListener(New RegistryHelper2.KeyChangedHandler(AddressOf Me.RecAdd))
            RegistryHelper2.AddListener(New RegistryHelper2.DeleteChangedHandler(AddressOf Me.RecAdd))
            RegistryHelper2.AddListener(New RegistryHelper2.RenameChangedHandler(AddressOf Me.RecAdd))
            RegistryHelper2.AddListener(New RegistryHelper2.ClearChangedHandler(AddressOf Me.RecAdd))
        Else
            RegistryHelper2.Recording = False
            ' The delegates removed are new instances, but they point at the same method and
            ' target, and .NET delegates with the same target and method compare equal.
            RegistryHelper2.RemoveListener(New RegistryHelper2.ValueChangedHandler(AddressOf Me.RecAdd))
            RegistryHelper2.RemoveListener(New RegistryHelper2.KeyChangedHandler(AddressOf Me.RecAdd))
            RegistryHelper2.RemoveListener(New RegistryHelper2.DeleteChangedHandler(AddressOf Me.RecAdd))
            RegistryHelper2.RemoveListener(New RegistryHelper2.RenameChangedHandler(AddressOf Me.RecAdd))
            RegistryHelper2.RemoveListener(New RegistryHelper2.ClearChangedHandler(AddressOf Me.RecAdd))
        End If

    End Sub

    ''' <summary>
    ''' The order must match the CbBRecType items, because the format is cast straight from
    ''' SelectedIndex. vb stands for the plain-text description format built by the info region.
    ''' </summary>
    Private Enum ExportFormat
        vb
        reg
        bat
        vbs
    End Enum

    ''' <summary>
    ''' Tells PWR which RegistryHelper2 change type a ChangeRecord holds, so it can cast RM back.
    ''' </summary>
    Private Enum ChangeKind
        SetValue
        DeleteValue
        CreateKey
        DeleteKey
        RenameKey
    End Enum

    ''' <summary>
    ''' Current output format, which both RecAdd (incremental) and PWR (full rebuild) follow.
    ''' </summary>
    Private RecOutputType As ExportFormat

    ''' <summary>
    ''' Pairs a change kind with the untyped RegistryHelper2 change object; RT must match RM's real
    ''' type or the casts in PWR fail.
    ''' </summary>
    Private NotInheritable Class ChangeRecord
        Public Sub New(ByVal p1 As ChangeKind, ByVal p2 As Object)
            Me.RT = p1
            Me.RM = p2
        End Sub
        Public RT As ChangeKind
        Public RM As Object
    End Class

    ''' <summary>
    ''' Picks the save-dialog filter for the current format, then writes TBRec exactly as shown. The
    ''' text format is saved as .txt.
    ''' </summary>
    Private Sub ButRecSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButRecSave.Click
        Select Case Me.RecOutputType
            Case ExportFormat.vb
                Me.SF.Filter = "*.txt|*.txt"
            Case ExportFormat.reg
                Me.SF.Filter = "*.reg|*.reg"
            Case ExportFormat.bat
                Me.SF.Filter = "*.bat|*.bat"
            Case ExportFormat.vbs
                Me.SF.Filter = "*.vbs|*.vbs"
        End Select

        If Me.SF.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            File.WriteAllText(Me.SF.FileName, Me.TBRec.Text)
        End If

    End Sub

    ''' <summary>
    ''' Clears the stored changes, and PWR then leaves only the format's header.
    ''' </summary>
    Private Sub ButRecClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButRecClear.Click
        Me.RL.Clear()
        Me.PWR()
    End Sub

    ''' <summary>
    ''' Switching formats stores the choice and re-renders every recorded change in the new format.
    ''' </summary>
    Private Sub CbBRecType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBRecType.SelectedIndexChanged
        Me.RecOutputType = CType(Me.CbBRecType.SelectedIndex, ExportFormat)
        AppSettings.RecordType = Me.CbBRecType.SelectedIndex
        Me.PWR()
    End Sub

    Private Sub ButRecReload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButRecReload.Click
        Me.PWR()
    End Sub

    ''' <summary>
    ''' Rebuilds TBRec from RL: a format-specific header, then each change rendered by the same
    ''' helpers RecAdd uses, each followed by a blank line. The text format has no header.
    ''' </summary>
    Private Sub PWR()
        Me.TBRec.Clear()
        ' Hiding the box during the bulk append avoids repainting after every AppendText; it is
        ' shown again at the end.
        Me.TBRec.Visible = False

        Select Case Me.RecOutputType
            Case ExportFormat.vb
                For Each C As ChangeRecord In Me.RL
                    Select Case C.RT
                        Case ChangeKind.SetValue
                            Me.fmk(CType(C.RM, RegistryHelper2.ValueChange).StrKeyPath, CType(C.RM, RegistryHelper2.ValueChange).StrValueName, _
                             CType(C.RM, RegistryHelper2.ValueChange).Newv, CType(C.RM, RegistryHelper2.ValueChange).RKND)
                        Case ChangeKind.DeleteValue
                            Me.rlb(CType(C.RM, RegistryHelper2.DeleteValueChange).StrKeyPath, CType(C.RM, RegistryHelper2.DeleteValueChange).StrValueName)
                        Case ChangeKind.CreateKey
                            Me.TSTbxm20(CType(C.RM, RegistryHelper2.CreateKeyChange).StrKeyPath)
                        Case ChangeKind.DeleteKey
                            Me.ror(CType(C.RM, RegistryHelper2.DeleteKeyChange).StrKeyPath)
                        Case ChangeKind.RenameKey
                            Me.thk(CType(C.RM, RegistryHelper2.RenameKeyChange).StrKeyPath, CType(C.RM, RegistryHelper2.RenameKeyChange).StrNewName)
                    End Select
                    ' The extra newline after each record leaves a blank line between entries,
                    ' just as RecAdd does.
                    Me.TBRec.AppendText(LogFormat.NewLine)
                Next
            Case ExportFormat.reg
                ' Standard header line that regedit requires at the top of a version 5 .reg file.
                Me.TBRec.AppendText("Windows Registry Editor Version 5.00" & LogFormat.NewLine)
                Me.TBRec.AppendText("Created with WellaLor" & LogFormat.NewLine & LogFormat.NewLine)
                For Each C As ChangeRecord In Me.RL
                    Select Case C.RT
                        Case ChangeKind.SetValue
                            Me.qz(CType(C.RM, RegistryHelper2.ValueChange).StrKeyPath, CType(C.RM, RegistryHelper2.ValueChange).StrValueName, _
                             CType(C.RM, RegistryHelper2.ValueChange).Newv, CType(C.RM, RegistryHelper2.ValueChange).RKND)
                        Case ChangeKind.DeleteValue
                            ' The .reg output does not delete values; the deletion appears only as
                            ' comment lines.
                            Me.TBRec.AppendText(";" & CType(C.RM, RegistryHelper2.DeleteValueChange).StrKeyPath & LogFormat.NewLine)
                            Me.TBRec.AppendText(";Delete Value : " & CType(C.RM, RegistryHelper2.DeleteValueChange).StrValueName & LogFormat.NewLine)
                        Case ChangeKind.CreateKey
                            Me.rlk(CType(C.RM, RegistryHelper2.CreateKeyChange).StrKeyPath)
                        Case ChangeKind.DeleteKey
                            Me.rlk("-" & CType(C.RM, RegistryHelper2.DeleteKeyChange).StrKeyPath)
                        Case ChangeKind.RenameKey
                            Me.TBRec.AppendText(";RenameKey : " & CType(C.RM, RegistryHelper2.RenameKeyChange).StrKeyPath & LogFormat.NewLine & _
                                                    "NewName: " & CType(C.RM, RegistryHelper2.RenameKeyChange).StrNewName & LogFormat.NewLine)
                    End Select
                    Me.TBRec.AppendText(LogFormat.NewLine)
                Next
            Case ExportFormat.bat
                ' Batch preamble; each change then becomes one or more REG.EXE commands.
                Me.TBRec.AppendText("echo off" & LogFormat.NewLine)
                Me.TBRec.AppendText("echo Created with WellaLor" & LogFormat.NewLine & LogFormat.NewLine)
                For Each C As ChangeRecord In Me.RL
                    Select Case C.RT
                        Case ChangeKind.SetValue
                            Me.wms(CType(C.RM, RegistryHelper2.ValueChange).StrKeyPath, CType(C.RM, RegistryHelper2.ValueChange).StrValueName, _
                             CType(C.RM, RegistryHelper2.ValueChange).Newv, CType(C.RM, RegistryHelper2.ValueChange).RKND)
                        Case ChangeKind.DeleteValue
                            Me.se(CType(C.RM, RegistryHelper2.DeleteValueChange).StrKeyPath, CType(C.RM, RegistryHelper2.DeleteValueChange).StrValueName)
                        Case ChangeKind.CreateKey
                            Me.adk(CType(C.RM, RegistryHelper2.CreateKeyChange).StrKeyPath)
                        Case ChangeKind.DeleteKey
                            Me.yk(CType(C.RM, RegistryHelper2.DeleteKeyChange).StrKeyPath)
                        Case ChangeKind.RenameKey
                            Me.dvk(CType(C.RM, RegistryHelper2.RenameKeyChange).StrKeyPath, CType(C.RM, RegistryHelper2.RenameKeyChange).StrNewName)
                    End Select
                    Me.TBRec.AppendText(LogFormat.NewLine)
                Next
            Case ExportFormat.vbs
                Me.TBRec.AppendText("'Created with WellaLor" & LogFormat.NewLine)
                ' Lets the generated script carry on past a failing RegWrite or RegDelete; WS is
                ' the shell object every later line uses.
                Me.TBRec.AppendText("On Error Resume Next" & LogFormat.NewLine)
                Me.TBRec.AppendText("Set WS = WScript.CreateObject(""WScript.Shell"")" & LogFormat.NewLine & LogFormat.NewLine)

                For Each C As ChangeRecord In Me.RL
                    Select Case C.RT
                        Case ChangeKind.SetValue
                            Me.veb(CType(C.RM, RegistryHelper2.ValueChange).StrKeyPath, CType(C.RM, RegistryHelper2.ValueChange).StrValueName, _
                             CType(C.RM, RegistryHelper2.ValueChange).Newv, CType(C.RM, RegistryHelper2.ValueChange).RKND)
                        Case ChangeKind.DeleteValue
                            Me.TSTbxm18(CType(C.RM, RegistryHelper2.DeleteValueChange).StrKeyPath, CType(C.RM, RegistryHelper2.DeleteValueChange).StrValueName)
                        Case ChangeKind.CreateKey
                            Me.VbsCreateKey(CType(C.RM, RegistryHelper2.CreateKeyChange).StrKeyPath)
                        Case ChangeKind.DeleteKey
                            Me.VbsDeleteKey(CType(C.RM, RegistryHelper2.DeleteKeyChange).StrKeyPath)
                        Case ChangeKind.RenameKey
                            Me.TBRec.AppendText("'RenameKey : " & CType(C.RM, RegistryHelper2.RenameKeyChange).StrKeyPath & LogFormat.NewLine & _
                                                    "'NewName: " & CType(C.RM, RegistryHelper2.RenameKeyChange).StrNewName & LogFormat.NewLine)
                    End Select
                    Me.TBRec.AppendText(LogFormat.NewLine)
                Next

        End Select
        Me.TBRec.Visible = True
    End Sub

    ''' <summary>
    ''' Recording listener for value writes: stores the change, then appends it to TBRec in the
    ''' current format so the view stays the same as a full PWR rebuild.
    ''' </summary>
    Private Sub RecAdd(ByVal R As RegistryHelper2.ValueChange)
        Me.RL.Add(New ChangeRecord(ChangeKind.SetValue, R))
        Select Case Me.RecOutputType
            Case ExportFormat.vb
                Me.fmk(R.StrKeyPath, R.StrValueName, R.Newv, R.RKND)
            Case ExportFormat.reg
                Me.qz(R.StrKeyPath, R.StrValueName, R.Newv, R.RKND)
            Case ExportFormat.bat
                Me.wms(R.StrKeyPath, R.StrValueName, R.Newv, R.RKND)
            Case ExportFormat.vbs
                Me.veb(R.StrKeyPath, R.StrValueName, R.Newv, R.RKND)
        End Select
        Me.TBRec.AppendText(LogFormat.NewLine)
    End Sub

    Private Sub RecAdd(ByVal R As RegistryHelper2.DeleteValueChange)
        Me.RL.Add(New ChangeRecord(ChangeKind.DeleteValue, R))
        Select Case Me.RecOutputType
            Case ExportFormat.vb
                Me.rlb(R.StrKeyPath, R.StrValueName)
            Case ExportFormat.reg
                ' Same comment-only rendering of a value deletion as in PWR.
                Me.TBRec.AppendText(";" & R.StrKeyPath & LogFormat.NewLine)
                Me.TBRec.AppendText(";Delete Value : " & R.StrValueName & LogFormat.NewLine)
            Case ExportFormat.bat
                Me.se(R.StrKeyPath, R.StrValueName)
            Case ExportFormat.vbs
                Me.TSTbxm18(R.StrKeyPath, R.StrValueName)
        End Select
        Me.TBRec.AppendText(LogFormat.NewLine)

    End Sub

    Private Sub RecAdd(ByVal R As RegistryHelper2.CreateKeyChange)
        Me.RL.Add(New ChangeRecord(ChangeKind.CreateKey, R))
        Select Case Me.RecOutputType
            Case ExportFormat.vb
                Me.TSTbxm20(R.StrKeyPath)
            Case ExportFormat.reg
                Me.rlk(R.StrKeyPath)
            Case ExportFormat.bat
                Me.adk(R.StrKeyPath)
            Case ExportFormat.vbs
                Me.VbsCreateKey(R.StrKeyPath)
        End Select
        Me.TBRec.AppendText(LogFormat.NewLine)

    End Sub

    Private Sub RecAdd(ByVal R As RegistryHelper2.DeleteKeyChange)
        Me.RL.Add(New ChangeRecord(ChangeKind.DeleteKey, R))
        Select Case Me.RecOutputType
            Case ExportFormat.vb
                Me.ror(R.StrKeyPath)
            Case ExportFormat.reg
                Me.rlk("-" & R.StrKeyPath)
            Case ExportFormat.bat
                Me.yk(R.StrKeyPath)
            Case ExportFormat.vbs
                Me.VbsDeleteKey(R.StrKeyPath)
        End Select
        Me.TBRec.AppendText(LogFormat.NewLine)
    End Sub

    ''' <summary>
    ''' Renames cannot be expressed in .reg or VBScript, so those formats get comments, while batch
    ''' emulates the rename by copy and delete in dvk.
    ''' </summary>
    Private Sub RecAdd(ByVal R As RegistryHelper2.RenameKeyChange)
        Me.RL.Add(New ChangeRecord(ChangeKind.RenameKey, R))
        Select Case Me.RecOutputType
            Case ExportFormat.vb
                Me.thk(R.StrKeyPath, R.StrNewName)
            Case ExportFormat.reg
                Me.TBRec.AppendText(";RenameKey : " & R.StrKeyPath & LogFormat.NewLine & _
                                        "NewName: " & R.StrNewName & LogFormat.NewLine)
            Case ExportFormat.vbs
                Me.TBRec.AppendText("'RenameKey : " & R.StrKeyPath & LogFormat.NewLine & _
                                        "'NewName: " & R.StrNewName & LogFormat.NewLine)
            Case ExportFormat.bat
                Me.dvk(R.StrKeyPath, R.StrNewName)
        End Select
        Me.TBRec.AppendText(LogFormat.NewLine)

    End Sub

#Region "reg"
    ''' <summary>
    ''' Writes a .reg key header. A leading "-" inside the brackets, as passed for deleted keys, is
    ''' the .reg syntax for removing the key.
    ''' </summary>
    Private Sub rlk(ByVal a11 As String)
        Me.TBRec.AppendText("[" & a11 & "]" & LogFormat.NewLine)
    End Sub

    ''' <summary>
    ''' Renders one value assignment in .reg syntax under its key header. Kinds other than the six
    ''' handled produce no output at all.
    ''' </summary>
    Private Sub qz(ByVal a1 As String, ByVal a2 As String, ByVal a3 As Object, ByVal a4 As RegistryValueKind)
        Dim b1 As String
        Dim b2 As Byte()
        Select Case a4
            Case RegistryValueKind.String
                b1 = """" & CType(a3, String).Replace("\", "\\") & """"
            Case RegistryValueKind.DWord
                ' DWORD as eight lowercase hex digits, for example 255 gives "dword:000000ff".
                b1 = "dword:" & CType(a3, Integer).ToString("x").PadLeft(8, "0"c)
            Case RegistryValueKind.QWord
                Dim kind As RegistryValueKind = RegistryValueKind.Unknown
                ' QWORD bytes come from RegistryHelper.ReadRawValue for the same key and name, not
                ' from the recorded value object.
                b2 = RegistryHelper.ReadRawValue(a1, a2, kind)
                b1 = "hex(b):" & TW(b2)
            Case RegistryValueKind.Binary
                b1 = "hex:" & TW(CType(a3, Byte()))
            Case RegistryValueKind.ExpandString
                ' REG_EXPAND_SZ is written as hex(2) UTF-16LE bytes, so the % variables in the
                ' text stay unexpanded.
                b1 = "hex(2):" & yxpt(CType(a3, String))
            Case RegistryValueKind.MultiString
                b1 = "hex(7):" & Yf(CType(a3, String()))
            Case Else
                Exit Sub
        End Select

        ' An empty name is the key's default value, written as @; other names are quoted with
        ' backslashes doubled.
        If a2.Length = 0 Then
            a2 = "@"
        Else
            a2 = """" & a2.Replace("\", "\\") & """"
        End If
        Me.rlk(a1)
        Me.TBRec.AppendText(a2 & "=" & b1 & LogFormat.NewLine)
    End Sub

    ''' <summary>
    ''' Comma-separated two-digit lowercase hex, for example {10, 255} gives "0a,ff". An empty array
    ''' gives "".
    ''' </summary>
    Private Shared Function TW(ByVal a1 As Byte()) As String
        If a1.Length = 0 Then Return ""
        Dim sb As New System.Text.StringBuilder
        For Each H As Byte In a1
            sb.Append(H.ToString("x").PadLeft(2, "0"c) & ",")
        Next
        ' Drops the trailing comma left by the loop.
        sb.Remove(sb.Length - 1, 1)
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Turns each character into its two UTF-16LE bytes, for example "A" gives "41,00".
    ''' </summary>
    Private Shared Function yxpt(ByVal a1 As String) As String
        If a1.Length = 0 Then Return ""
        Dim sb As New System.Text.StringBuilder
        For Each h As Char In a1
            Dim b1() As Byte = System.Text.Encoding.Unicode.GetBytes(h)
            sb.Append(b1(0).ToString("x").PadLeft(2, "0"c) & "," & b1(1).ToString("x").PadLeft(2, "0"c) & ",")
        Next
        sb.Remove(sb.Length - 1, 1)
        Return sb.ToString
    End Function

    ''' <summary>
    ''' REG_MULTI_SZ layout: each string's UTF-16LE bytes followed by a 00,00 terminator, then a
    ''' final 00,00 ending the list. {"a"} gives "61,00,00,00,00,00".
    ''' </summary>
    Private Shared Function Yf(ByVal t As String()) As String
        Dim sb As New System.Text.StringBuilder
        For Each m As String In t
            For Each h As Char In m
                Dim b1() As Byte = System.Text.Encoding.Unicode.GetBytes(h)
                sb.Append(b1(0).ToString("x").PadLeft(2, "0"c) & "," & b1(1).ToString("x").PadLeft(2, "0"c) & ",")
            Next
            sb.Append("00,00,")
        Next
        sb.Append("00,00")
        Return sb.ToString
    End Function
#End Region

#Region "bat"

    ''' <summary>
    ''' REG ADD with only a key path creates the key; /f suppresses the prompt.
    ''' </summary>
    Private Sub adk(ByVal v As String)
        Me.TBRec.AppendText("REG ADD " & wBst(v) & " /f" & LogFormat.NewLine)
    End Sub

    Private Sub yk(ByVal a1 As String)
        Me.TBRec.AppendText("REG DELETE " & wBst(a1) & " /f" & LogFormat.NewLine)
    End Sub

    ''' <summary>
    ''' REG.EXE has no rename, so this emits a recursive copy to a sibling key with the new name and
    ''' then deletes the old key. "HKCU\A\B" renamed to "C" copies to "HKCU\A\C".
    ''' </summary>
    Private Sub dvk(ByVal a1 As String, ByVal a2 As String)
        Dim a3 As String = a1.Remove(a1.LastIndexOf("\") + 1) & a2
        Me.TBRec.AppendText("REG COPY " & wBst(a1) & " " & wBst(a3) & " /s /f" & LogFormat.NewLine)
        Me.yk(a1)
    End Sub

    ''' <summary>
    ''' FLd supplies /v name or /ve for the default value, so only that value is deleted.
    ''' </summary>
    Private Sub se(ByVal a1 As String, ByVal a2 As String)
        Me.TBRec.AppendText("REG DELETE " & wBst(a1) & FLd(a2) & " /f" & LogFormat.NewLine)
    End Sub

    ''' <summary>
    ''' One REG ADD with value name, REG type and data. A kind bfs does not know yields an empty /t
    ''' argument.
    ''' </summary>
    Private Sub wms(ByVal a1 As String, ByVal a2 As String, ByVal a3 As Object, ByVal a4 As RegistryValueKind)
        Me.TBRec.AppendText("REG ADD " & wBst(a1) & FLd(a2) & " /t " & _
                            bfs(a4) & fls(a3, a4) & " /f" & LogFormat.NewLine)
    End Sub

    ''' <summary>
    ''' Splits the path at the first backslash, abbreviates a known root to HKCU, HKLM, HKCR, HKU or
    ''' HKCC, and quotes the result. "HKEY_LOCAL_MACHINE\SOFTWARE\X" gives "HKLM\SOFTWARE\X" in
    ''' quotes. A bare root is returned unquoted.
    ''' </summary>
    Private Function wBst(ByVal v As String) As String
        Dim sr As String
        Dim br As String
        Dim m As Integer
        sr = ""
        br = ""
        ' A path starting with a backslash (index 0) is treated as a root with no subkey.
        m = v.IndexOf("\")
        If m > 0 Then
            sr = v.Substring(0, m)
            If v.Length > m + 1 Then
                br = v.Substring(m + 1)
            End If
        Else
            sr = v
        End If
        Select Case sr.ToUpper
            Case "HKEY_CURRENT_USER"
                sr = "HKCU"
            Case "HKEY_LOCAL_MACHINE"
                sr = "HKLM"
            Case "HKEY_CLASSES_ROOT"
                sr = "HKCR"
            Case "HKEY_USERS"
                sr = "HKU"
            Case "HKEY_CURRENT_CONFIG"
                sr = "HKCC"
        End Select
        If br.Length = 0 Then
            Return sr
        Else
            Return """" & sr & "\" & br & """"
        End If

    End Function

    ''' <summary>
    ''' Maps a .NET value kind to the REG_* name used by REG.EXE and WScript RegWrite; any other
    ''' kind gives "".
    ''' </summary>
    Private Function bfs(ByVal t As RegistryValueKind) As String
        Select Case t
            Case RegistryValueKind.String : Return "REG_SZ"
            Case RegistryValueKind.ExpandString : Return "REG_EXPAND_SZ"
            Case RegistryValueKind.DWord : Return "REG_DWORD"
            Case RegistryValueKind.Binary : Return "REG_BINARY"
            Case RegistryValueKind.QWord : Return "REG_QWORD"
            Case RegistryValueKind.MultiString : Return "REG_MULTI_SZ"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' An empty name selects the default value with /ve.
    ''' </summary>
    Private Function FLd(ByVal V As String) As String
        If V.Length = 0 Then Return " /ve"
        Return " /v """ & re(V) & """"
    End Function

    ''' <summary>
    ''' Builds the /d data argument. Strings have inner quotes escaped by re and % doubled so batch
    ''' does not expand variables. DWORD and QWORD are written in decimal, binary as hex, and
    ''' multi-strings as elements separated by \0.
    ''' </summary>
    Private Function fls(ByVal v As Object, ByVal t As RegistryValueKind) As String
        Dim s As String = " /d "
        Select Case t
            Case RegistryValueKind.String
                s = s & """" & re(CType(v, String)).Replace("%", "%%") & """"
            Case RegistryValueKind.ExpandString
                s = s & """" & re(CType(v, String)).Replace("%", "%%") & """"
            Case RegistryValueKind.DWord, RegistryValueKind.QWord
                s = s & v.ToString
            Case RegistryValueKind.Binary
                s = s & TWBat(CType(v, Byte()))
            Case RegistryValueKind.MultiString
                s = s & """" & YfBat(CType(v, String())).Replace("%", "%%") & """"
        End Select

        Return s
    End Function

    ''' <summary>
    ''' Plain hex with no separators, for example {10, 255} gives "0aff". An empty array gives a
    ''' pair of quotes, so /d still has an argument.
    ''' </summary>
    Private Shared Function TWBat(ByVal V As Byte()) As String
        If V.Length = 0 Then Return """"""
        Dim sb As New System.Text.StringBuilder
        For Each b As Byte In V
            sb.Append(b.ToString("x").PadLeft(2, "0"c))
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Each element is followed by \0, the separator REG ADD reads for REG_MULTI_SZ data.
    ''' </summary>
    Private Shared Function YfBat(ByVal t As String()) As String
        Dim sb As New System.Text.StringBuilder
        For Each m As String In t
            sb.Append(m & "\0")
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Escapes double quotes with a backslash, the form REG.EXE expects inside quoted arguments.
    ''' </summary>
    Private Function re(ByVal v As String) As String
        Return (v.Replace("""", "\"""))
    End Function
#End Region

#Region "vbs"
    ''' <summary>
    ''' RegWrite on a path ending in a backslash, which fbstg adds when no value name is given,
    ''' creates the key; the empty string becomes its default value.
    ''' </summary>
    Private Sub VbsCreateKey(ByVal strKeyPath As String)
        Me.TBRec.AppendText("WS.RegWrite " & fbstg(strKeyPath, Nothing) & " , """"" & LogFormat.NewLine)
    End Sub

    Private Sub VbsDeleteKey(ByVal strKeyPath As String)
        Me.TBRec.AppendText("WS.RegDelete " & fbstg(strKeyPath, Nothing) & LogFormat.NewLine)
    End Sub

    ''' <summary>
    ''' For the default value, fbstg returns the key path with a trailing backslash, so RegDelete
    ''' would remove the whole key; the default value is therefore overwritten with an empty string
    ''' instead.
    ''' </summary>
    Private Sub TSTbxm18(ByVal strKeyPath As String, ByVal strValueName As String)
        If strValueName.Length = 0 Then
            Me.TBRec.AppendText("WS.RegWrite " & fbstg(strKeyPath, strValueName) & " , """"" & LogFormat.NewLine)
        Else
            Me.TBRec.AppendText("WS.RegDelete " & fbstg(strKeyPath, strValueName) & LogFormat.NewLine)
        End If
    End Sub

    ''' <summary>
    ''' Emits WS.RegWrite path, data, type. RegWrite cannot write multi-strings, and binary data
    ''' only as a number, so multi-strings and binaries over four bytes become comment lines.
    ''' </summary>
    Private Sub veb(ByVal StrKeyPath As String, ByVal strValueName As String, ByVal Newv As Object, ByVal RKND As RegistryValueKind)
        Select Case RKND
            Case RegistryValueKind.MultiString
                Me.TBRec.AppendText("'Set MultiString Value : " & fbstg(StrKeyPath, strValueName) & LogFormat.NewLine)
                Exit Sub
            Case RegistryValueKind.Binary
                If CType(Newv, Byte()).Length > 4 Then
                    Me.TBRec.AppendText("'Set Binary Value : " & fbstg(StrKeyPath, strValueName) & LogFormat.NewLine)
                    Exit Sub
                End If
        End Select

        Me.TBRec.AppendText("WS.RegWrite " & _
                            fbstg(StrKeyPath, strValueName) & " , " & _
                            tsgrtto1(Newv, RKND) & " , """ & _
                            bfs(RKND) & """" & LogFormat.NewLine)

    End Sub

    ''' <summary>
    ''' Builds a quoted WScript registry path with the root abbreviated as in wBst and quotes
    ''' doubled by eyuos. Without a value name the path ends in a backslash, which makes RegWrite
    ''' and RegDelete act on the key itself.
    ''' </summary>
    Private Function fbstg(ByVal strKeyPath As String, Optional ByVal strValueName As String = Nothing) As String
        Dim sr As String
        Dim br As String
        Dim iii As Integer
        sr = ""
        br = ""
        iii = strKeyPath.IndexOf("\")
        If iii > 0 Then
            sr = strKeyPath.Substring(0, iii)
            If strKeyPath.Length > iii + 1 Then
                br = strKeyPath.Substring(iii + 1)
            End If
        Else
            sr = strKeyPath
        End If
        Select Case sr.ToUpper
            Case "HKEY_CURRENT_USER"
                sr = "HKCU"
            Case "HKEY_LOCAL_MACHINE"
                sr = "HKLM"
            Case "HKEY_CLASSES_ROOT"
                sr = "HKCR"
            Case "HKEY_USERS"
                sr = "HKU"
            Case "HKEY_CURRENT_CONFIG"
                sr = "HKCC"
        End Select

        ' The separator is added only when a subkey exists, so a bare root gives "HKCU\".
        If br.Length > 0 Then
            br = eyuos(br) & "\"
        End If

        If String.IsNullOrEmpty(strValueName) Then
            Return """" & sr & "\" & br & """"
        Else
            Return """" & sr & "\" & br & (eyuos(strValueName)) & """"
        End If

    End Function

    ''' <summary>
    ''' Formats the data argument for RegWrite: strings quoted with escaped quotes, numbers as
    ''' decimal text, binary folded into one integer.
    ''' </summary>
    Private Function tsgrtto1(ByVal v As Object, ByVal t As RegistryValueKind) As String

        Select Case t
            Case RegistryValueKind.String, RegistryValueKind.ExpandString
                Return """" & eyuos(CType(v, String)) & """"
            Case RegistryValueKind.DWord, RegistryValueKind.QWord
                Return v.ToString
            Case RegistryValueKind.Binary
                Return vuyr(CType(v, Byte()))
            Case Else
                Return v.ToString
        End Select
    End Function

    ''' <summary>
    ''' Reads the bytes as a little-endian integer, for example {0x01, 0x02} gives 1 + 2*256 = 513.
    ''' veb limits this to at most four bytes.
    ''' </summary>
    Private Shared Function vuyr(ByVal t As Byte()) As String
        Dim m As Long = 0
        For h As Integer = 0 To t.Length - 1
            m = CLng(m + t(h) * Math.Pow(2, (h * 8)))
        Next
        Return m.ToString
    End Function

    ''' <summary>
    ''' Doubles quotes, the VBScript escape inside a string literal.
    ''' </summary>
    Private Function eyuos(ByVal v As String) As String
        Return (v.Replace("""", """"""))
    End Function
#End Region

#Region "info"
    ''' <summary>
    ''' Text-format entries: an action heading, the key path, then labelled fields, one per line.
    ''' </summary>
    Private Sub TSTbxm20(ByVal strKeyName As String)
        Me.TBRec.AppendText("Create Key" & LogFormat.NewLine & strKeyName & LogFormat.NewLine)

    End Sub

    Private Sub ror(ByVal v As String)
        Me.TBRec.AppendText("Delete Key" & LogFormat.NewLine & v & LogFormat.NewLine)

    End Sub

    Private Sub thk(ByVal strKeyName As String, ByVal strNewKeyName As String)
        Me.TBRec.AppendText("Rename Key" & LogFormat.NewLine & strKeyName & LogFormat.NewLine & "New Name : " & strNewKeyName & LogFormat.NewLine)

    End Sub

    Private Sub rlb(ByVal StrKeyPath As String, ByVal strValueName As String)
        Me.TBRec.AppendText("Delete Value" & LogFormat.NewLine & StrKeyPath & LogFormat.NewLine & "Name : " & strValueName & LogFormat.NewLine)

    End Sub

    ''' <summary>
    ''' A value write shown as path, name, REG type and value, with the data formatted by fen84.
    ''' </summary>
    Private Sub fmk(ByVal StrKeyPath As String, ByVal strValueName As String, ByVal Newv As Object, ByVal RKND As RegistryValueKind)
        Me.TBRec.AppendText("Set Value" & LogFormat.NewLine & StrKeyPath & LogFormat.NewLine & _
                            "Name : " & strValueName & LogFormat.NewLine & _
                            "Type : " & bfs(RKND) & LogFormat.NewLine & _
                            "Value : " & fen84(Newv, RKND) & LogFormat.NewLine)
    End Sub

    ''' <summary>
    ''' Binary data as comma-separated hex through TW. A multi-string has each element added on its
    ''' own line, and every LogFormat.NewLine is then replaced with " | ", giving a single line. Any
    ''' other kind uses ToString.
    ''' </summary>
    Private Function fen84(ByVal v As Object, ByVal t As RegistryValueKind) As String
        Select Case t
            Case RegistryValueKind.Binary
                Return TW(CType(v, Byte()))
            Case RegistryValueKind.MultiString
                Dim s As New System.Text.StringBuilder
                For Each m As String In CType(v, String())
                    s.AppendLine(m)
                Next
                Return s.Replace(LogFormat.NewLine, " | ").ToString
            Case Else
                Return v.ToString
        End Select
    End Function
#End Region

    ''' <summary>
    ''' Page switches need no work here; all state is applied as each control changes.
    ''' </summary>
    Private Sub LeavePage(ByVal state As PanelState) Implements IOptionsPage.LeavePage
    End Sub

    Private Sub EnterPage(ByVal state As PanelState) Implements IOptionsPage.EnterPage
    End Sub

    ''' <summary>
    ''' Identifier for this page, the same text that prefixes the string-resource key used in the
    ''' constructor.
    ''' </summary>
    Private Function PageName() As String Implements IOptionsPage.PageName
        Return "WellaLor.PanelOption"
    End Function
End Class
