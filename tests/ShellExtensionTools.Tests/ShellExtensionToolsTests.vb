Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports ComponentFactory.Krypton.Toolkit
Imports TestKit

''' <summary>
''' The shell extension's settings window and its tools (024), each from CommandLineLauncher.Main
''' with its switch, on files and keys made for the test; the DeleteOnReboot launcher (002).
''' </summary>
Public Class ShellExtensionToolsTests
    Implements IDisposable

    Private Const MenuKey As String = "Software\SampleVendor\WellaLor\ContextMenu"
    Private Const RunExKey As String = "Software\SampleVendor\WellaLor\RunEx"
    Private Const SessionManager As String = "SYSTEM\CurrentControlSet\Control\Session Manager"
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "shellext-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(_folder, "sub", "deep"))
        File.WriteAllText(Path.Combine(_folder, "a.txt"), "a")
        File.WriteAllText(Path.Combine(_folder, "b.log"), "b")
        File.WriteAllText(Path.Combine(_folder, "sub", "c"), "c")
        Registry.CurrentUser.DeleteSubKeyTree(MenuKey, False)
        Registry.CurrentUser.DeleteSubKeyTree(RunExKey, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each entry As String In Directory.GetFileSystemEntries(_folder, "*", SearchOption.AllDirectories)
            File.SetAttributes(entry, FileAttributes.Normal)
        Next
        Directory.Delete(_folder, True)
        Registry.CurrentUser.DeleteSubKeyTree(MenuKey, False)
        Registry.CurrentUser.DeleteSubKeyTree(RunExKey, False)
    End Sub

    Private Function P(ByVal name As String) As String
        Return Path.Combine(_folder, name)
    End Function

    Private Shared Function Start(ByVal ParamArray args As String()) As ProgramRun
        Return New ProgramRun(Sub() CommandLineLauncher.Main(args))
    End Function

    ''' <summary>
    ''' A control of the window by its field (a WithEvents field stands as a property).
    ''' </summary>
    Private Shared Function Ctl(Of T)(ByVal target As Object, ByVal name As String) As T
        Return DirectCast(target.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target), T)
    End Function

    Private Shared Function Rows(ByVal list As ListView, Optional ByVal column As Integer = 0) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(column).Text).ToArray()
    End Function

    Private Shared Sub ClickLink(ByVal link As LinkLabel)
        ProgramRun.Call(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
    End Sub

    <Fact>
    Public Sub CopyPathGivesTheTextOfEachModeAndCopiesIt()
        Using run As ProgramRun = Start("/CopyPath", P("a.txt"), P("sub"), P("b.log"))
            Dim texts As String() = run.Get(Function(f)
                                                 Ctl(Of RadioButton)(f, "Rb2").Checked = True
                                                 Ctl(Of TextBox)(f, "TBchar").Text = ";"
                                                 Ctl(Of TextBox)(f, "TBpre").Text = "<"
                                                 Ctl(Of TextBox)(f, "TBsub").Text = ">"
                                                 Return Enumerable.Range(0, 4).Select(Function(i)
                                                                                          Ctl(Of ComboBox)(f, "CbB").SelectedIndex = i
                                                                                          Return Ctl(Of TextBox)(f, "TB").Text
                                                                                      End Function).ToArray()
                                             End Function)
            Assert.Equal({"<" & P("a.txt") & ">;<" & P("sub") & ">;<" & P("b.log") & ">", "<a.txt>;<sub>;<b.log>", "<a>;<sub>;<b>", "<txt>;<>;<log>"}, texts)
            Assert.Equal({"False", "True", "False"}, run.Get(Function(f) Rows(Ctl(Of ListView)(f, "LV"), 1)))
            run.Do(Sub(f) Ctl(Of Button)(f, "Butcopy").PerformClick())
            Assert.True(run.WaitForExit())
        End Using
        ProgramRun.Sta(Sub() Assert.Equal("<txt>;<>;<log>", Clipboard.GetText()))
    End Sub

    <Fact>
    Public Sub LaterStartOpensItsWindowWithItsPathsInTheRunningProgram()
        Using run As ProgramRun = Start("/CopyPath", P("a.txt"))
            Assert.True(run.Window.Visible)
            Using later As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RTShellExtUI.exe") & """ /CopyPath """ & P("b.log") & """") With {.UseShellExecute = False})
                Assert.True(later.WaitForExit(20000))
            End Using
            Dim window As Form = Nothing
            ProgramRun.WaitUntil(Function()
                                     window = run.Get(Function(f) Application.OpenForms.OfType(Of CopyPathForm)().FirstOrDefault(Function(w) w IsNot f AndAlso ProgramRun.IsShown(w)))
                                     Return window IsNot Nothing
                                 End Function)
            Assert.Equal({P("b.log")}, run.Get(Function(f) Rows(Ctl(Of ListView)(window, "LV"))))
            Assert.Equal({P("a.txt")}, run.Get(Function(f) Rows(Ctl(Of ListView)(f, "LV"))))
            run.Do(Sub(f) window.Close())
        End Using
    End Sub

    <Fact>
    Public Sub CopyPathKeepsTheChosenCharactersAsDefault()
        Using run As ProgramRun = Start("/CopyPath", P("a.txt"))
            run.Do(Sub(f)
                       Ctl(Of RadioButton)(f, "Rb2").Checked = True
                       Ctl(Of TextBox)(f, "TBchar").Text = "|"
                       Ctl(Of TextBox)(f, "TBpre").Text = "["
                       Ctl(Of TextBox)(f, "TBsub").Text = "]"
                       ClickLink(Ctl(Of LinkLabel)(f, "DefaultLinkLabel"))
                   End Sub)
        End Using
        Using run As ProgramRun = Start("/CopyPath", P("a.txt"), P("b.log"))
            ' Newline stays the separator on load; the saved one waits in its box.
            Assert.Equal("[" & P("a.txt") & "]" & Environment.NewLine & "[" & P("b.log") & "]", run.Get(Function(f) Ctl(Of TextBox)(f, "TB").Text))
            Assert.Equal("|", run.Get(Function(f) Ctl(Of TextBox)(f, "TBchar").Text))
        End Using
    End Sub

    <Fact>
    Public Sub DateTimeAttributesSetsTheModifyTimeOfEveryFileFromThePicker()
        Dim older As New Date(2001, 2, 3, 4, 5, 6)
        File.SetLastWriteTime(P("a.txt"), older)
        Using run As ProgramRun = Start("/DateTimeAttributes", P("a.txt"), P("b.log"))
            run.Do(Sub(f)
                       Dim picker As Control = Ctl(Of Control)(f, "ModifiedTime")
                       ClickLink(Ctl(Of LinkLabel)(picker, "LLEarliest"))
                       Ctl(Of Button)(picker, "BApply").PerformClick()
                   End Sub)
            Assert.Equal({CStr(older), CStr(older)}, run.Get(Function(f) Rows(Ctl(Of ListView)(f, "LV"), 2)))
        End Using
        Assert.Equal(older, File.GetLastWriteTime(P("b.log")))
    End Sub

    <Fact>
    Public Sub DateTimeAttributesAddsAndRemovesReadOnlyThroughTheFolder()
        Using run As ProgramRun = Start("/DateTimeAttributes", "/S", P("sub"))
            Assert.Equal({P("sub"), P(Path.Combine("sub", "c")), P(Path.Combine("sub", "deep"))}, run.Get(Function(f) Rows(Ctl(Of ListView)(f, "LV"))))
            run.Do(Sub(f)
                       Ctl(Of CheckBox)(f, "CB2").Checked = True
                       Ctl(Of Button)(f, "Butok3").PerformClick()
                   End Sub)
            Assert.True(New FileInfo(P(Path.Combine("sub", "c"))).IsReadOnly)
            Assert.Contains("R", run.Get(Function(f) Rows(Ctl(Of ListView)(f, "LV"), 3)(1)))
            run.Do(Sub(f)
                       Ctl(Of RadioButton)(f, "RB2").Checked = True
                       Ctl(Of Button)(f, "Butok3").PerformClick()
                   End Sub)
            Assert.False(New FileInfo(P(Path.Combine("sub", "c"))).IsReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub GoToListIsLoadedReorderedAndSaved()
        Registry.CurrentUser.CreateSubKey(MenuKey & "\Settings").SetValue("GoTo", {"A" & vbNullChar & "/x/a", "B" & vbNullChar & "/x/b", "C" & vbNullChar & "/x/c"}, RegistryValueKind.MultiString)
        Using run As ProgramRun = Start("/ManageGoTo")
            run.Do(Sub(f)
                       Dim list As ListView = Ctl(Of ListView)(f, "LV")
                       list.Items(2).Selected = True
                       Ctl(Of ToolStripButton)(f, "ButUp").PerformClick()
                       list.SelectedItems.Clear()
                       list.Items(0).Selected = True
                       Ctl(Of ToolStripButton)(f, "ButDel").PerformClick()
                       Ctl(Of ToolStripButton)(f, "ButOK").PerformClick()
                   End Sub)
            Assert.True(run.WaitForExit())
        End Using
        Assert.Equal({"C" & vbNullChar & "/x/c", "B" & vbNullChar & "/x/b"}, Registry.CurrentUser.OpenSubKey(MenuKey & "\Settings").GetValue("GoTo"))
    End Sub

    <Fact>
    Public Sub RunExBuildsTheCommandFromProgramPathAndParameters()
        Using run As ProgramRun = Start("/RunEx", P("a.txt"))
            Dim commands As String() = run.Get(Function(f)
                                                   Dim command As ComboBox = Ctl(Of ComboBox)(f, "CbBCommand")
                                                   Dim plain As String = command.Text
                                                   Ctl(Of CheckBox)(f, "CBprog").Checked = True
                                                   Ctl(Of ComboBox)(f, "CbBProgram").Text = "/bin/cp"
                                                   Ctl(Of ComboBox)(f, "CbBParameter").Text = "x"
                                                   Dim passed As String = command.Text
                                                   Ctl(Of ComboBox)(f, "CbBProgram").Text = "/bin/cp %1"
                                                   Return {plain, passed, command.Text}
                                               End Function)
            Assert.Equal({"""" & P("a.txt") & """", "/bin/cp """ & P("a.txt") & """ x", "/bin/cp " & P("a.txt") & " x"}, commands)
        End Using
    End Sub

    <Fact>
    Public Sub RunExRunsTheCommandAndRemembersItForTheFileName()
        Using run As ProgramRun = Start("/RunEx", P("a.txt"))
            run.Do(Sub(f)
                       Ctl(Of CheckBox)(f, "CBprog").Checked = True
                       Ctl(Of ComboBox)(f, "CbBProgram").Text = "/bin/cp"
                       Ctl(Of ComboBox)(f, "CbBParameter").Text = P("copy.txt")
                       Ctl(Of Button)(f, "Butrun").PerformClick()
                   End Sub)
            Assert.True(run.WaitForExit())
        End Using
        ProgramRun.WaitUntil(Function() File.Exists(P("copy.txt")))
        Using run As ProgramRun = Start("/RunEx", P(Path.Combine("sub", "a.txt")))
            Dim lists As String()() = run.Get(Function(f) {"CbBParameter", "CbBProgram", "CbBCommand"}.Select(Function(n) Ctl(Of ComboBox)(f, n).Items.Cast(Of String).ToArray()).ToArray())
            Assert.Equal({P("copy.txt")}, lists(0))
            Assert.Equal({"/bin/cp"}, lists(1))
            Assert.Equal({"/bin/cp """ & P(Path.Combine("sub", "a.txt")) & """ " & P("copy.txt")}, lists(2))
        End Using
    End Sub

    <Fact>
    Public Sub FastCleanupEmptiesTheScratchTempFolderAndKeepsTheRowsChosen()
        Dim temp As String = P("temp"), home As String = P("home")
        Directory.CreateDirectory(Path.Combine(temp, "x"))
        File.WriteAllBytes(Path.Combine(temp, "x", "t.dat"), New Byte(1499999) {})
        Dim report As String = Path.Combine(home, ".local", "share", "Microsoft", "Windows", "WER", "r.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(report))
        File.WriteAllText(report, "r")
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FastCleanupRun.exe") & """ Temp") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        start.EnvironmentVariables("TMPDIR") = temp
        start.EnvironmentVariables("HOME") = home
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using cleanup As Process = Process.Start(start)
            Assert.Equal({"1.431", "0"}, cleanup.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
            cleanup.WaitForExit()
        End Using
        Assert.Empty(Directory.GetFileSystemEntries(temp))
        Assert.True(File.Exists(report))
    End Sub

    <Fact>
    Public Sub FreeMemoryRunsToTheTargetTheSettingsWindowSaved()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Ctl(Of TabControl)(f, "TC").SelectedIndex = 1
                       Ctl(Of NumericUpDown)(f, "NUDfm").Value = 20
                       Ctl(Of Button)(f, "Butfm").PerformClick()
                   End Sub)
        End Using
        Assert.Equal(20, Registry.CurrentUser.OpenSubKey(MenuKey & "\Settings").GetValue("FreeMemoryClearTo"))
        Dim target As Integer
        Dim watch As EventHandler = Sub()
                                        For Each form As FreeMemoryForm In Application.OpenForms.OfType(Of FreeMemoryForm)()
                                            target = form.MemoryBar.Maximum
                                        Next
                                    End Sub
        ProgramRun.Sta(Sub()
                           AddHandler Application.Idle, watch
                           Try
                               CommandLineLauncher.Main({"/FreeMemory"})
                           Finally
                               RemoveHandler Application.Idle, watch
                           End Try
                       End Sub)
        Assert.Equal(20, target)
    End Sub

    <Fact>
    Public Sub MenuItemsShowTheirSavedCaptionAndWriteTheirCheckState()
        Registry.CurrentUser.CreateSubKey(MenuKey & "\Appearance").SetValue("CopyPath", "1|Copy the path")
        Using run As ProgramRun = Start()
            Dim node As TreeNode = run.Get(Function(f) Ctl(Of TreeView)(f, "TV").Nodes.Find("CopyPath", True)(0))
            Assert.Equal("Copy the path", run.Get(Function(f) node.Text))
            run.Do(Sub(f)
                       node.Checked = False
                       node.NextNode.Checked = False
                   End Sub)
            Dim appearance As RegistryKey = Registry.CurrentUser.OpenSubKey(MenuKey & "\Appearance")
            Assert.Equal("0|Copy the path", appearance.GetValue("CopyPath"))
            Assert.Equal("0", appearance.GetValue(run.Get(Function(f) node.NextNode.Name)))
        End Using
    End Sub

    <Fact>
    Public Sub CustomMenuIsEditedAndWrittenAsNumberedKeys()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Ctl(Of TabControl)(f, "TC").SelectedIndex = 2
                       Dim tree As TreeView = Ctl(Of TreeView)(f, "TVct")
                       Ctl(Of ToolStripButton)(f, "Butadd1").PerformClick()
                       tree.SelectedNode = tree.Nodes(0)
                       Ctl(Of TextBox)(f, "TBname").Text = "Notes"
                       Ctl(Of ComboBox)(f, "CbBtype").SelectedIndex = 2
                       Ctl(Of TextBox)(f, "TBtarget").Text = "notepad.exe"
                       Ctl(Of TextBox)(f, "TBparam").Text = "%1"
                       Ctl(Of ToolStripButton)(f, "Butmenuok").PerformClick()
                       Ctl(Of ToolStripButton)(f, "ButAddTpl").PerformClick()
                       Ctl(Of ToolStripButton)(f, "Butcmok").PerformClick()
                   End Sub)
            Assert.Equal({"Notes", "Open With", "Shutdown"}, run.Get(Function(f) Ctl(Of TreeView)(f, "TVct").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()))
        End Using
        Dim custom As RegistryKey = Registry.CurrentUser.OpenSubKey(MenuKey & "\Custom")
        Assert.Equal({"000", "001", "002"}, custom.GetSubKeyNames().OrderBy(Function(n) n))
        Assert.Equal({"Notes", "notepad.exe", "%1"}, {"Name", "Target", "Param"}.Select(Function(v) custom.OpenSubKey("000").GetValue(v)).ToArray())
        Assert.Equal("Regsvr32.exe", custom.OpenSubKey("001\002").GetValue("Target"))
        Assert.Equal("-r -f", custom.OpenSubKey("002\004").GetValue("Param"))
    End Sub

    <Fact>
    Public Sub LanguagePackGivesTheCaptionsAndVietnameseTakesThemBack()
        Dim pack As String = Path.Combine(ShellExtensionHost.LanguageFolder, "Test.ini")
        Dim column As String = "HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\ColumnHandler"
        Directory.CreateDirectory(ShellExtensionHost.LanguageFolder)
        File.WriteAllText(pack, "[RTShellExt.ContextMenu]" & vbLf & "CopyPath=Copy path" & vbLf & "[RTShellExt.ColumnHandler]" & vbLf & "CopyPath=Path" & vbLf & "Title=Hash")
        Registry.SetValue(column, "Title", "Checksum")
        Try
            Using run As ProgramRun = Start()
                run.Do(Sub(f)
                           Ctl(Of ComboBox)(f, "CbBlang").Text = "Test"
                           Ctl(Of Button)(f, "Butlang").PerformClick()
                       End Sub)
                Assert.Equal("Copy path", run.Get(Function(f) Ctl(Of TreeView)(f, "TV").Nodes.Find("CopyPath", True)(0).Text))
                Assert.Equal("1|Copy path", Registry.CurrentUser.OpenSubKey(MenuKey & "\Appearance").GetValue("CopyPath"))
                ' Only the captions the column handler holds are rewritten.
                Assert.Equal({"Hash", Nothing}, {Registry.GetValue(column, "Title", Nothing), Registry.GetValue(column, "CopyPath", Nothing)})
                run.Do(Sub(f)
                           Ctl(Of ComboBox)(f, "CbBlang").Text = ShellExtensionHost.BuiltInLanguage
                           Ctl(Of Button)(f, "Butlang").PerformClick()
                       End Sub)
                Assert.Null(Registry.CurrentUser.OpenSubKey(MenuKey & "\Appearance").GetValue("CopyPath"))
                Assert.Null(Registry.GetValue(column, "ChecksumFileSize", Nothing))
            End Using
        Finally
            File.Delete(pack)
            Registry.CurrentUser.DeleteSubKeyTree("Software\SampleVendor\WellaLor\ColumnHandler", False)
        End Try
    End Sub

    <Fact>
    Public Sub MenuOptionsAndTheContextMenuHandlerAreSaved()
        Try
            Using run As ProgramRun = Start()
                run.Do(Sub(f)
                           Ctl(Of CheckBox)(f, "CBOwnerDraw").Checked = False
                           Ctl(Of ComboBox)(f, "CbBCs").SelectedIndex = 4
                           Ctl(Of NumericUpDown)(f, "NUDCSsize").Value = 25
                           Ctl(Of CheckBox)(f, "CBCM").Checked = True
                       End Sub)
                Assert.Equal("False", Registry.CurrentUser.OpenSubKey(MenuKey).GetValue("OwnerDraw"))
                Assert.Equal(New Object() {4, 25}, {"ChecksumMethod", "ChecksumFileSize"}.Select(Function(v) Registry.GetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\ColumnHandler", v, Nothing)).ToArray())
                Assert.Equal("{26121986-0000-0000-0000-000000000001}", Registry.GetValue("HKEY_CLASSES_ROOT\Folder\shellex\ContextMenuHandlers\WellaLor", "", Nothing))
                run.Do(Sub(f) Ctl(Of CheckBox)(f, "CBCM").Checked = False)
                Assert.Null(Registry.ClassesRoot.OpenSubKey("Folder\shellex\ContextMenuHandlers\WellaLor"))
            End Using
            Using run As ProgramRun = Start()
                Assert.Equal(25D, run.Get(Function(f) Ctl(Of NumericUpDown)(f, "NUDCSsize").Value))
                Assert.False(run.Get(Function(f) Ctl(Of CheckBox)(f, "CBOwnerDraw").Checked))
            End Using
        Finally
            Registry.CurrentUser.DeleteSubKeyTree("Software\SampleVendor\WellaLor\ColumnHandler", False)
        End Try
    End Sub

    <Fact>
    Public Sub HardLinkListsTheCopiedFilesForTheDestination()
        ProgramRun.Sta(Sub() Clipboard.SetText(P("a.txt") & vbCrLf & P("sub")))
        Using run As ProgramRun = Start("/HardLink", P("dest"))
            Assert.Equal(P("dest"), run.Get(Function(f) Ctl(Of TextBox)(f, "TBdest").Text))
            Assert.Equal({"False", "True"}, run.Get(Function(f) Rows(Ctl(Of ListView)(f, "LV"), 1)))
            ' Files switched off lose their mark and are passed over by Start.
            Assert.Equal({-1, 0}, run.Get(Function(f)
                                              Ctl(Of CheckBox)(f, "CB1").Checked = False
                                              Return Ctl(Of ListView)(f, "LV").Items.Cast(Of ListViewItem).Select(Function(i) i.ImageIndex).ToArray()
                                          End Function))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteOnRebootListsFilesBeforeTheirFoldersDeepestFirst()
        Using run As New ProgramRun(Sub() Launcher.Bootstrapper.Main({"/DeleteOnReboot", P("a.txt"), P("sub")}))
            Assert.Equal({P("a.txt"), P(Path.Combine("sub", "c")), P(Path.Combine("sub", "deep")), P("sub")}, run.Get(Function(f) Rows(Ctl(Of ListView)(f, "ListOne"))))
        End Using
    End Sub

    <Fact>
    Public Sub PendingOperationsAreShownEditedAndReset()
        Registry.LocalMachine.CreateSubKey(SessionManager).SetValue("PendingFileRenameOperations", {"\??\C:\a", "", "\??\C:\b", "\??\C:\c"}, RegistryValueKind.MultiString)
        Try
            Using run As New ProgramRun(Sub() Launcher.Bootstrapper.Main({"/DeleteOnReboot"}))
                Assert.Equal({"", "\??\C:\c"}, run.Get(Function(f) Rows(Ctl(Of ListView)(f, "ListTwo"), 1)))
                run.Do(Sub(f)
                           Ctl(Of TabControl)(f, "Tabs").SelectedIndex = 1
                           Ctl(Of ListView)(f, "ListTwo").Items(0).Selected = True
                           Ctl(Of Button)(f, "DeleteTwoButton").PerformClick()
                           Ctl(Of Button)(f, "OkButtonTwo").PerformClick()
                       End Sub)
                Assert.Equal({"\??\C:\b", "\??\C:\c"}, Registry.LocalMachine.OpenSubKey(SessionManager).GetValue("PendingFileRenameOperations"))
                run.Do(Sub(f) Ctl(Of Button)(f, "ResetButton").PerformClick())
                Assert.Null(Registry.LocalMachine.OpenSubKey(SessionManager).GetValue("PendingFileRenameOperations"))
            End Using
        Finally
            Registry.LocalMachine.OpenSubKey(SessionManager, True).DeleteValue("PendingFileRenameOperations", False)
        End Try
    End Sub
    <Fact>
    Public Sub RunLauncherTakesTheTargetOfADroppedShortcut()
        Dim link As New c.ShellLink(P("b.lnk")) With {.TargetPath = P("b.log")}
        link.Create()
        Using run As New ProgramRun(Sub() Launcher.AppBootstrap.Main({P("a.txt")}))
            run.Do(Sub(f) ProgramRun.Call(f, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {P("b.lnk")}), 0, 0, 0, DragDropEffects.All, DragDropEffects.All)))
            Assert.Equal(P("b.log"), run.Get(Function(f) Ctl(Of Control)(f, "KH").Text))
            Assert.Equal("""" & P("b.log") & """", run.Get(Function(f) Ctl(Of ComboBox)(f, "CbBCommand").Text))
        End Using
    End Sub

    <Fact>
    Public Sub RunLauncherWithNoFileRunsTheCommandTyped()
        Using run As New ProgramRun(Sub() Launcher.AppBootstrap.Main(New String() {}))
            run.Do(Sub(f)
                       Ctl(Of ComboBox)(f, "CbBCommand").Text = "/bin/cp """ & P("a.txt") & """ " & P("copy.txt")
                       Ctl(Of Button)(f, "BRun").PerformClick()
                   End Sub)
            ProgramRun.WaitUntil(Function() File.Exists(P("copy.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub RunLauncherRunsTheCommandStaysOpenWhenToldAndRemembers()
        Using run As New ProgramRun(Sub() Launcher.AppBootstrap.Main({P("a.txt")}))
            run.Do(Sub(f)
                       Ctl(Of CheckBox)(f, "CBIsDocument").Checked = True
                       Ctl(Of ComboBox)(f, "CbBProgram").Text = "/bin/cp"
                       Ctl(Of ComboBox)(f, "CbBParameter").Text = P("copy.txt")
                       Ctl(Of CheckBox)(f, "CBDontClose").Checked = True
                       Ctl(Of Button)(f, "BRun").PerformClick()
                   End Sub)
            ProgramRun.WaitUntil(Function() File.Exists(P("copy.txt")))
            Assert.True(run.Get(Function(f) f.Visible))
        End Using
        Using run As New ProgramRun(Sub() Launcher.AppBootstrap.Main({P(Path.Combine("sub", "a.txt"))}))
            Assert.True(run.Get(Function(f) Ctl(Of CheckBox)(f, "CBDontClose").Checked))
            Assert.Equal({"/bin/cp """ & P(Path.Combine("sub", "a.txt")) & """ " & P("copy.txt")}, run.Get(Function(f) Ctl(Of ComboBox)(f, "CbBCommand").Items.Cast(Of String).ToArray()))
        End Using
    End Sub
End Class
