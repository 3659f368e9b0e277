Imports System.IO
Imports System.Text
Imports Microsoft.Win32
Imports TestKit
Imports WellaLor

''' <summary>
''' The tweaks program from its own start (the application framework's Main), on Mono's registry.
''' </summary>
Public Class WellaLorTests
    Implements IDisposable

    Private Const AppKey As String = "Software\SampleVendor\WellaLor"
    Private Const PasswordKey As String = "CLSID\{26121986-8304-4010-1441-830414411455}"
    Private Const DesktopKey As String = "Control Panel\Desktop"
    Private Const IEMainKey As String = "Software\Microsoft\Internet Explorer\Main"
    Private Const ExplorerPolicies As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"
    Private Const WinlogonKey As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon"
    Private Const KeyboardLayoutKey As String = "SYSTEM\CurrentControlSet\Control\Keyboard Layout"
    Private ReadOnly _language As String = Path.Combine(Application.StartupPath, "Language")

    Public Sub New()
        Dispose()
        ' Every Windows XP machine has C:\boot.ini, which the Startup/Shutdown panel reads at start.
        Directory.CreateDirectory("C:")
        File.WriteAllText(Path.Combine("C:", "boot.ini"), "[boot loader]" & vbCrLf & "timeout=30" & vbCrLf & "default=multi(0)disk(0)rdisk(0)partition(1)\WINDOWS" & vbCrLf &
                          "[operating systems]" & vbCrLf & "multi(0)disk(0)rdisk(0)partition(1)\WINDOWS=""Windows XP"" /fastdetect" & vbCrLf)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A test that failed half-way leaves its windows open: close them before the next start.
        For Each open As Form In Application.OpenForms.Cast(Of Form)().Reverse().Where(Function(f) f.IsHandleCreated AndAlso Not f.IsDisposed).ToArray()
            open.Invoke(New MethodInvoker(AddressOf open.Close))
        Next
        Registry.CurrentUser.DeleteSubKeyTree(AppKey, False)
        Registry.ClassesRoot.DeleteSubKeyTree(PasswordKey, False)
        Registry.CurrentUser.CreateSubKey(DesktopKey).DeleteValue("AutoEndTasks", False)
        Registry.CurrentUser.CreateSubKey(DesktopKey).DeleteValue("MenuShowDelay", False)
        Registry.LocalMachine.CreateSubKey(WinlogonKey).DeleteValue("Shell", False)
        Registry.CurrentUser.CreateSubKey(IEMainKey).DeleteValue("Window Title", False)
        Registry.CurrentUser.DeleteSubKeyTree(ExplorerPolicies, False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Classes\.wltest", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Classes\wltestfile", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Classes\Directory\shell\wltest", False)
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\Directory\shell").DeleteValue("", False)
        Registry.LocalMachine.CreateSubKey(KeyboardLayoutKey).DeleteValue("Scancode Map", False)
        Registry.LocalMachine.CreateSubKey(KeyboardLayoutKey).DeleteValue("Scancode Map-", False)
        If Directory.Exists(_language) Then Directory.Delete(_language, True)
        If Directory.Exists("C:") Then Directory.Delete("C:", True)
    End Sub

    Private Shared Function Start() As ProgramRun
        Return New ProgramRun(Sub() Global.My.MyApplication.Main(New String() {}))
    End Function

    ''' <summary>
    ''' The open window of the given type, once it is shown (a start takes a while on a busy machine).
    ''' </summary>
    Private Shared Function Window(Of T As Form)() As T
        Dim found As T = Nothing
        ProgramRun.WaitUntil(Function()
                                 found = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible AndAlso ProgramRun.IsShown(f))
                                 Return found IsNot Nothing
                             End Function, 60)
        Return found
    End Function

    ''' <summary>
    ''' Acts on the main window on its own thread, once its start has detected every panel and
    ''' closed the splash screen.
    ''' </summary>
    Private Shared Function Read(Of R)(ByVal value As Func(Of Main, R)) As R
        Dim form As Main = Window(Of Main)()
        ProgramRun.WaitUntil(Function() Not MD.Loading AndAlso form.psystem.CbBmft.SelectedIndex > -1 AndAlso Not Application.OpenForms.OfType(Of SplashScreen)().Any())
        Return DirectCast(form.Invoke(value, form), R)
    End Function

    Private Shared Sub Act(ByVal action As Action(Of Main))
        Read(Function(f)
                 action(f)
                 Return True
             End Function)
    End Sub

    ''' <summary>
    ''' Starts a handler that opens a modal dialog; the function tells when the handler returned.
    ''' </summary>
    Private Shared Function Modal(ByVal handler As Action(Of Main)) As Func(Of Boolean)
        Dim returned As Boolean
        Act(Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                                                       handler(f)
                                                       returned = True
                                                   End Sub)))
        Return Function() returned
    End Function

    Private Shared Sub Close(ByVal run As ProgramRun)
        Act(Sub(f) f.Close())
        Assert.True(run.WaitForExit())
    End Sub

    <Fact>
    Public Sub LiveToggleShowsTheStoredValueAndWritesItsChange()
        Registry.CurrentUser.CreateSubKey(DesktopKey).SetValue("AutoEndTasks", "1")
        Dim run As ProgramRun = Start()
        Assert.True(Read(Function(f) f.psystem.CBaet.Checked))
        Act(Sub(f) f.psystem.CBaet.Checked = False)
        Assert.Null(Registry.CurrentUser.OpenSubKey(DesktopKey).GetValue("AutoEndTasks"))
        Act(Sub(f) f.psystem.CBaet.Checked = True)
        Assert.Equal("1", Registry.CurrentUser.OpenSubKey(DesktopKey).GetValue("AutoEndTasks"))
        ' Reload reads what changed outside the program, and writes nothing back while it does.
        Registry.CurrentUser.CreateSubKey(DesktopKey).DeleteValue("AutoEndTasks")
        Act(Sub(f) f.Butrefresh.PerformClick())
        Assert.False(Read(Function(f) f.psystem.CBaet.Checked))
        Assert.Null(Registry.CurrentUser.OpenSubKey(DesktopKey).GetValue("AutoEndTasks"))
        Close(run)
    End Sub

    ''' <summary>
    ''' MenuShowDelay is text (REG_SZ), as Windows and the Apply button store it.
    ''' </summary>
    <Fact>
    Public Sub MenuDelayStoredAsTextIsShownAndItsApplyWritesIt()
        Registry.CurrentUser.CreateSubKey(DesktopKey).SetValue("MenuShowDelay", "123")
        Dim run As ProgramRun = Start()
        Assert.Equal(123D, Read(Function(f) f.ptaskbarstartmenu.NUDmsd.Value))
        Act(Sub(f)
                f.ptaskbarstartmenu.NUDmsd.Value = 250
                f.ptaskbarstartmenu.Butmsd.PerformClick()
            End Sub)
        Assert.Equal("250", Registry.CurrentUser.OpenSubKey(DesktopKey).GetValue("MenuShowDelay"))
        Close(run)
    End Sub

    <Fact>
    Public Sub ValueFieldIsWrittenByItsApplyButtonAndAnEmptyOneIsDeleted()
        Registry.CurrentUser.CreateSubKey(IEMainKey).SetValue("Window Title", "Old")
        Dim run As ProgramRun = Start()
        Assert.Equal("Old", Read(Function(f) f.plungtung.TBietitle.Text))
        Act(Sub(f)
                f.plungtung.TBietitle.Text = "My browser"
                f.plungtung.Butietitle.PerformClick()
            End Sub)
        Assert.Equal("My browser", Registry.CurrentUser.OpenSubKey(IEMainKey).GetValue("Window Title"))
        Act(Sub(f)
                f.plungtung.TBietitle.Text = ""
                f.plungtung.Butietitle.PerformClick()
            End Sub)
        Assert.Null(Registry.CurrentUser.OpenSubKey(IEMainKey).GetValue("Window Title"))
        Close(run)
    End Sub

    <Fact>
    Public Sub NewMenuEditorAddsSwitchesOffAndDeletesAnEntry()
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\.wltest").SetValue("", "wltestfile")
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\wltestfile").SetValue("", "WL test file")
        Dim run As ProgramRun = Start()
        Dim returned As Func(Of Boolean) = Modal(Sub(f) f.pContextMenu.Butnew.PerformClick())
        Dim editor As MenuNew = Window(Of MenuNew)()
        Dim item As Func(Of ListViewItem) = Function() editor.LV.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(i) i.Text = ".wltest")
        editor.Invoke(New MethodInvoker(Sub()
                                            editor.TB.Text = "wltest"
                                            editor.Butadd.PerformClick()
                                        End Sub))
        Assert.Equal("WL test file", editor.Invoke(Function() item().SubItems(1).Text))
        Assert.Equal("", Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\.wltest\shellnew").GetValue("nullfile"))
        editor.Invoke(New MethodInvoker(Sub() item().Checked = False))
        Assert.Equal("", Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\.wltest\ShellNew-").GetValue("nullfile"))
        Assert.Null(Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\.wltest\shellnew"))
        editor.Invoke(New MethodInvoker(Sub()
                                            item().Selected = True
                                            editor.Butdel.PerformClick()
                                        End Sub))
        Assert.Null(Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\.wltest\ShellNew-"))
        Assert.Null(editor.Invoke(Function() item()))
        editor.Invoke(New MethodInvoker(AddressOf editor.Close))
        ProgramRun.WaitUntil(returned)
        Close(run)
    End Sub

    <Fact>
    Public Sub HideDrivesDialogShowsAndWritesTheDriveMasks()
        Registry.CurrentUser.CreateSubKey(ExplorerPolicies).SetValue("NoDrives", 1)
        Dim run As ProgramRun = Start()
        Dim returned As Func(Of Boolean) = Modal(Sub(f) ProgramRun.Call(f.pSecurity, "LLbhidedrive_LinkClicked", Nothing, Nothing))
        Dim dialog As Drive = Window(Of Drive)()
        dialog.Invoke(New MethodInvoker(Sub()
                                            Dim a As CheckBox = dialog.GB1.Controls("CB10"), d As CheckBox = dialog.GB2.Controls("CB23")
                                            Assert.True(a.Checked)
                                            a.Checked = False
                                            d.Checked = True
                                            dialog.Butok.PerformClick()
                                        End Sub))
        ProgramRun.WaitUntil(returned)
        Assert.Null(Registry.CurrentUser.OpenSubKey(ExplorerPolicies).GetValue("NoDrives"))
        Assert.Equal(8, Registry.CurrentUser.OpenSubKey(ExplorerPolicies).GetValue("NoViewOnDrive"))
        Close(run)
    End Sub

    ''' <summary>
    ''' The password is kept as the hex codes of its characters, as the program reads it.
    ''' </summary>
    <Fact>
    Public Sub PasswordGateClosesAfterThreeWrongTriesAndOpensForTheRightOne()
        Registry.ClassesRoot.CreateSubKey(PasswordKey).SetValue("", "6B6579")
        Dim run As ProgramRun = Start()
        For attempt As Integer = 1 To 3
            Dim gate As CheckPW = Window(Of CheckPW)()
            gate.Invoke(New MethodInvoker(Sub()
                                              gate.TB.Text = "nope"
                                              gate.Butok.PerformClick()
                                          End Sub))
        Next
        Assert.True(run.WaitForExit())
        Assert.True(Application.OpenForms.OfType(Of Main)().All(Function(f) f.IsDisposed))
        run = Start()
        Dim pass As CheckPW = Window(Of CheckPW)()
        pass.Invoke(New MethodInvoker(Sub()
                                          pass.TB.Text = "key"
                                          pass.Butok.PerformClick()
                                      End Sub))
        Assert.True(Read(Function(f) f.Visible AndAlso f.Enabled))
        Close(run)
    End Sub

    ''' <summary>
    ''' A language chosen in the Option panel is loaded at the next start, section by section.
    ''' </summary>
    <Fact>
    Public Sub ChosenTranslationIsLoadedAtTheNextStart()
        Directory.CreateDirectory(_language)
        Dim text As New StringBuilder("[GENERAL]" & vbCrLf)
        For word As Integer = 0 To 20
            ' Word 16 is the file filter of the program pickers.
            text.AppendLine(If(word = 16, "Programs|*.exe", "Word " & word))
        Next
        For Each section As String In New String() {"MAIN", "SYSTEM", "MEMORY", "STARTUP SHUTDOWN", "HARDWARE", "LUNG TUNG", "CONTEXT MENU", "TASKBAR STARTMENU",
                                                  "DESKTOP ICON", "LOGON", "INFORMATION", "SECURITY", "WIZARD", "MISC", "OPTION", "SETTINGS", "PASSWORD"}
            text.AppendLine("[" & section & "]").AppendLine("English")
            If section = "MAIN" Then text.AppendLine("Error in {0}").AppendLine("Access denied").AppendLine("Restart Shell").AppendLine("Reload").AppendLine("Exit")
            If section = "SYSTEM" Then text.AppendLine("Keep the kernel in memory")
            For line As Integer = 1 To 120
                text.AppendLine("Item A{ENTER}Item B{ENTER}Item C{ENTER}Item D{ENTER}Item E{ENTER}Item F{ENTER}Item G")
            Next
        Next
        File.WriteAllText(Path.Combine(_language, "English.txt"), text.ToString)
        Dim run As ProgramRun = Start()
        Act(Sub(f)
                f.pOption.CbBlanguage.SelectedItem = "English"
                f.pOption.Butlanguage.PerformClick()
            End Sub)
        Close(run)
        run = Start()
        Assert.Equal("Keep the kernel in memory", Read(Function(f) f.psystem.CBdpe.Text))
        Assert.Equal("Error in {0}", Read(Function(f) f.loi))
        Assert.Equal("Exit", Read(Function(f) f.CMS.Items(2).Text))
        Assert.Equal("Item A", Read(Function(f) f.pOption.GBoption.Text.Split(CChar(vbCr))(0)))
        Close(run)
    End Sub

    <Fact>
    Public Sub VisualStyleWritesTheManifestBesideTheChosenProgram()
        Dim manifest As String = Path.Combine(Path.GetTempPath(), "wltool.exe.manifest")
        File.Delete(manifest)
        Dim run As ProgramRun = Start()
        Act(Sub(f)
                f.pUtilities.TBvs.Text = Path.Combine(Path.GetTempPath(), "wltool.exe")
                f.pUtilities.Butvs.PerformClick()
            End Sub)
        Assert.Contains("Microsoft.Windows.Common-Controls", File.ReadAllText(manifest))
        File.Delete(manifest)
        Close(run)
    End Sub

    ''' <summary>
    ''' Restart Shell starts the program that Winlogon's Shell names (here a script that leaves a file).
    ''' </summary>
    <Fact>
    Public Sub RestartShellStartsTheProgramNamedInWinlogon()
        Dim shell As String = Path.Combine(Path.GetTempPath(), "wlshell.sh"), started As String = shell & ".started"
        File.Delete(started)
        File.WriteAllText(shell, "#!/bin/sh" & vbLf & "touch '" & started & "'" & vbLf)
        Process.Start("chmod", "+x '" & shell & "'").WaitForExit()
        Registry.LocalMachine.CreateSubKey(WinlogonKey).SetValue("Shell", shell)
        Dim run As ProgramRun = Start()
        Act(Sub(f) f.Butrestartshell.PerformClick())
        ProgramRun.WaitUntil(Function() File.Exists(started))
        Close(run)
    End Sub

    ''' <summary>
    ''' OEMINFO.INI's support lines, shown one per line in the box, are saved back as the same
    ''' numbered lines: no carriage return in a value and no empty line added at the end.
    ''' </summary>
    <Fact>
    Public Sub OemSupportLinesAreSavedBackAsTheyWereRead()
        Dim folder As String = Path.GetFullPath(Path.Combine("C:", "WINDOWS", "system32"))
        Dim ini As String = Path.Combine(folder, "OEMINFO.INI")
        Directory.CreateDirectory(folder)
        Dim lines As String() = {"[General]", "Manufacturer=Maker", "Model=M1", "SupportURL=", "LocalFile=", "[Support Information]", "line1=Call us", "line2=Any time"}
        File.WriteAllLines(ini, lines, Encoding.Unicode)
        Dim saved As String = MD.sysdir
        MD.sysdir = folder
        Try
            ProgramRun.Sta(Sub()
                               Using panel As New PanelInformation
                                   panel.detect()
                                   ProgramRun.Call(panel, "CommonEvents", panel.Butoemi, EventArgs.Empty)
                               End Using
                           End Sub)
        Finally
            MD.sysdir = saved
        End Try
        Assert.Equal(lines, File.ReadAllLines(ini, Encoding.Unicode))
    End Sub

    ''' <summary>
    ''' The Utilities buttons start the suite's programs from the program's own folder: in the suite
    ''' folder the build makes (bin/<Configuration> at the root), each one the repo holds stands
    ''' under the button's file name.
    ''' </summary>
    <Fact>
    Public Sub UtilitiesButtonsFindTheSuitesProgramsInTheSuiteFolder()
        Dim build As DirectoryInfo = New FileInfo(GetType(WellaLorTests).Assembly.Location).Directory.Parent
        Dim suite As String = Path.Combine(build.Parent.Parent.Parent.Parent.FullName, "bin", build.Name)
        Dim run As ProgramRun = Start()
        Dim files As Dictionary(Of String, String) = Read(Function(f) f.pUtilities.P2.Controls.OfType(Of ButtonLarge)().Concat(f.pUtilities.P3.Controls.OfType(Of ButtonLarge)()).ToDictionary(Function(b) b.label, Function(b) b.file))
        Close(run)
        For Each label As String In {"Service Manager", "Uninstall Programs", "Renew the Registry hives", "Registry Backup", "Clean Disk", "Secure delete", "Rename multiple files", "Split & Join Files", "Clear Memory"}
            Assert.True(File.Exists(Path.Combine(suite, files(label))), label & ": " & files(label))
        Next
    End Sub

    ''' <summary>
    ''' The command of a verb, edited in the context menu editor, is written to the verb's command key.
    ''' </summary>
    <Fact>
    Public Sub EditedVerbCommandIsSavedToItsCommandKey()
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\Directory\shell\wltest\command").SetValue("", "old.exe ""%1""")
        Dim run As ProgramRun = Start()
        Act(Sub(f)
                Dim panel As PanelContextMenu = f.pContextMenu
                panel.TV.SelectedNode = panel.TV.Nodes(5)
                panel.LV.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(2).Text.EndsWith("\shell\wltest")).Selected = True
                Assert.Equal("old.exe ""%1""", panel.TBcmdedit.Text)
                panel.TBcmdedit.Text = "new.exe ""%1"""
                panel.Butcmdok.PerformClick()
            End Sub)
        Assert.Equal("new.exe ""%1""", Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\Directory\shell\wltest\command").GetValue(""))
        Assert.Null(Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\Directory\shell").GetValue(""))
        Close(run)
    End Sub

    ''' <summary>
    ''' A number box keeps Backspace and takes a number beyond Integer as its maximum.
    ''' </summary>
    <Fact>
    Public Sub NumberBoxKeepsBackspaceAndClampsAnOverlongNumber()
        Dim run As ProgramRun = Start()
        Dim back As New KeyPressEventArgs(ControlChars.Back)
        Act(Sub(f)
                Dim box As NumberBox = f.pStartupShutdown.NBhat
                ProgramRun.Call(box, "TB_KeyPress", box.TB, back)
                box.max = 60000
                box.TB.Text = "99999999999"
            End Sub)
        Assert.Equal(ControlChars.Back, back.KeyChar)
        Assert.Equal("60000", Read(Function(f) f.pStartupShutdown.NBhat.Text))
        Close(run)
    End Sub

    ''' <summary>
    ''' The boot menu's wait, read from "timeout = 30" as boot.ini may write it, is changed in the file.
    ''' </summary>
    <Fact>
    Public Sub BootWaitWrittenWithSpacesIsChangedInBootIni()
        File.WriteAllText(Path.Combine("C:", "boot.ini"), "[boot loader]" & vbCrLf & "timeout = 30" & vbCrLf & "default=multi(0)disk(0)rdisk(0)partition(1)\WINDOWS" & vbCrLf &
                          "[operating systems]" & vbCrLf & "multi(0)disk(0)rdisk(0)partition(1)\WINDOWS=""Windows XP"" /fastdetect" & vbCrLf)
        Dim run As ProgramRun = Start()
        Assert.Equal(30D, Read(Function(f) f.pStartupShutdown.NUDboottime.Value))
        Act(Sub(f)
                f.pStartupShutdown.NUDboottime.Value = 5
                f.pStartupShutdown.Butboottime.PerformClick()
            End Sub)
        Dim text As String = File.ReadAllText(Path.Combine("C:", "boot.ini"))
        Assert.Contains("timeout=5" & vbCrLf, text)
        Assert.Contains("""Windows XP"" /fastdetect", text)
        Close(run)
    End Sub

    ''' <summary>
    ''' The policy that disables the Windows keys (in both trees' copies) writes a Scancode Map the
    ''' system reads: version and flags, a count that takes in the closing null entry, the two
    ''' Windows keys mapped to nothing, and four zero bytes. Enabling it twice keeps the user's own
    ''' map (here Caps Lock as Ctrl) for the disable to put back.
    ''' </summary>
    <Fact>
    Public Sub WindowsKeysMapIsOneTheSystemReadsAndTheUsersMapComesBack()
        ' The root that InitializeRegistryPaths sets (its folder look-ups need shell32, which is not here).
        App.RegistryRedirector.CurrentControlSetRoot = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\"
        Dim own As Byte() = {0, 0, 0, 0, 0, 0, 0, 0, 2, 0, 0, 0, &H1D, 0, &H3A, 0, 0, 0, 0, 0}
        Dim policy As New App.ExplorerPolicies.ScancodeMapKeyboardLayoutPolicy, rootPolicy As New ScancodeMapPolicy
        For Each enable As Action(Of Boolean) In {New Action(Of Boolean)(AddressOf policy.SetValue), Sub(value) rootPolicy.Value = value}
            Registry.LocalMachine.CreateSubKey(KeyboardLayoutKey).SetValue("Scancode Map", own, RegistryValueKind.Binary)
            enable(True)
            Dim map As Byte() = DirectCast(Registry.LocalMachine.OpenSubKey(KeyboardLayoutKey).GetValue("Scancode Map"), Byte())
            Dim count As Integer = BitConverter.ToInt32(map, 8)
            Assert.Equal(12 + 4 * count, map.Length)
            Assert.Equal(0L, BitConverter.ToInt64(map, 0))
            Assert.Equal(New Integer() {&HE05B0000, &HE05C0000, 0}, Enumerable.Range(0, count).Select(Function(entry) BitConverter.ToInt32(map, 12 + 4 * entry)))
            enable(True)
            enable(False)
            Assert.Equal(own, Registry.LocalMachine.OpenSubKey(KeyboardLayoutKey).GetValue("Scancode Map"))
        Next
    End Sub

    ''' <summary>
    ''' A flag set on a class whose key is missing is left unwritten, as its text values are.
    ''' </summary>
    <Fact>
    Public Sub FlagOfAMissingClassIsLeftUnwritten()
        App.RegistryRedirector.LocalMachineSoftware = "HKEY_LOCAL_MACHINE\SOFTWARE\"
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes").Close()
        Dim missing As New App.ShellClass(".wltest", True, True)
        Assert.True(missing.IsMissing)
        missing.IsShortcut = True
        Assert.Null(Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\.wltest"))
    End Sub
End Class
