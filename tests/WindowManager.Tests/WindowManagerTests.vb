Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.Win32
Imports App.Forms
Imports TestKit

''' <summary>
''' The window manager's jobs from Launcher.Main: the two rule lists, the options and their action
''' panels, the hidden windows; and the rules' matching.
''' </summary>
Public Class WindowManagerTests
    Implements IDisposable

    Private Const KeyPath As String = "Software\SampleVendor\WellaLor\WindowManager"
    Private ReadOnly _tray As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".winapi-tray")

    Public Sub New()
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
        File.Delete(_tray)
    End Sub

    Private Shared Function Start() As ProgramRun
        Return New ProgramRun(Sub() Launcher.Main(New String() {}))
    End Function

    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Click(ByVal parent As Control, ByVal name As String)
        parent.Controls.OfType(Of ToolStrip).SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)).First(Function(i) i.Name = name).PerformClick()
    End Sub

    ''' <summary>
    ''' Brings the page of a list or panel to the front, as a click on its tab does.
    ''' </summary>
    Private Shared Function Front(Of T As Control)(ByVal page As T) As T
        DirectCast(page.FindForm(), WindowManagerForm).Tabs.SelectedTab = DirectCast(page.Parent, TabPage)
        Return page
    End Function

    Private Shared Function Rows(ByVal list As WindowInfoList) As String()
        Return Find(Of ListView)(list, "LV").Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.Checked).ToArray()
    End Function

    Private Shared Function Stored(ByVal section As String, ByVal name As String) As Object
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath & "\Options\" & section)
            Return If(key Is Nothing, Nothing, key.GetValue(name))
        End Using
    End Function

    ''' <summary>
    ''' A window of this process that the tray stand-in names, as another program's window.
    ''' </summary>
    Private Function TrayWindow(ByVal className As String, ByVal caption As String) As Shell.IconLoader
        Dim id As Integer = Process.GetCurrentProcess().Id
        File.WriteAllText(_tray, id & vbTab & "0" & vbTab & "tip" & vbTab & "path" & vbTab & className & vbTab & caption & vbLf)
        Return New Shell.IconLoader(New IntPtr(id))
    End Function

    <Fact>
    Public Sub RuleEditedSavedAndReloaded()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim list As WindowInfoList = Front(DirectCast(f, WindowManagerForm).ExcludedWindows)
                       Click(list, "ButAdd")
                       Dim row As ListViewItem = Find(Of ListView)(list, "LV").Items(0)
                       row.Selected = True
                       ' Lower case: Mono's registry keeps the names of keys in lower case.
                       Find(Of TextBox)(list, "TBName").Text = "notepad"
                       Find(Of KryptonCheckBox)(list, "CBClass").Checked = True
                       Find(Of TextBox)(list, "TBClass").Text = "Notepad"
                       Find(Of KryptonCheckBox)(list, "CBCaption").Checked = True
                       Find(Of TextBox)(list, "TBCaption").Text = "Untitled"
                       Find(Of KryptonRadioButton)(list, "RBCaptionSubstring").Checked = True
                       Find(Of TextBox)(list, "TBProgram").Text = "notepad.exe"
                       Find(Of KryptonRadioButton)(list, "RBProgramRelative").Checked = True
                       row.Selected = False
                       Click(list, "ButSave")
                   End Sub)
        End Using
        Assert.Equal("Untitled", Stored("ExcludedWindows\Notepad", "Caption"))
        Assert.Equal("False", Stored("ExcludedWindows\Notepad", "ExactProgram"))
        Using run As ProgramRun = Start()
            Assert.Equal({"notepad|True"}, run.Get(Function(f) Rows(DirectCast(f, WindowManagerForm).ExcludedWindows)))
            run.Do(Sub(f)
                       Dim list As WindowInfoList = Front(DirectCast(f, WindowManagerForm).ExcludedWindows)
                       Find(Of ListView)(list, "LV").Items(0).Selected = True
                       Assert.Equal("notepad.exe", Find(Of TextBox)(list, "TBProgram").Text)
                       Assert.True(Find(Of KryptonRadioButton)(list, "RBCaptionSubstring").Checked)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub RulesDeletedCopiedPastedDuplicatedAndDisabled()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim form As WindowManagerForm = DirectCast(f, WindowManagerForm)
                       Dim list As WindowInfoList = Front(form.ProgramRules)
                       Dim rows As ListView = Find(Of ListView)(list, "LV")
                       Click(list, "ButAdd")
                       Click(list, "ButAdd")
                       rows.Items(1).Checked = False
                       rows.Items(0).Selected = True
                       Click(list, "ButDuplicate")
                       Click(list, "ButCopy")
                       Click(form.ExcludedWindows, "ButPaste")
                       Click(list, "ButDelete")
                       Click(list, "ButSave")
                   End Sub)
            Assert.Equal({"New (2)|False", "New (3)|True"}, run.Get(Function(f) Rows(DirectCast(f, WindowManagerForm).ProgramRules)))
            Assert.Equal({"New|True"}, run.Get(Function(f) Rows(DirectCast(f, WindowManagerForm).ExcludedWindows)))
            ' The saved program rules are the choices of the per-program options.
            Assert.Equal({"New (2)", "New (3)"}, run.Get(Function(f) Find(Of ToolStrip)(DirectCast(f, WindowManagerForm).ProgramOptions, "TS").Items.OfType(Of ToolStripComboBox).First().Items.Cast(Of String).ToArray()))
        End Using
        Assert.Equal("False", Stored("Programs\New (2)", "Enabled"))
    End Sub

    ''' <summary>
    ''' A rule with an icon, pasted into the other list, keeps its icon when its own list is saved
    ''' first.
    ''' </summary>
    <Fact>
    Public Sub PastedRuleKeepsItsIconWhenItsSourceListIsSaved()
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyPath & "\Options\Programs\notepad")
            Using bmp As New Bitmap(16, 16), ms As New MemoryStream()
                bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
                key.SetValue("Icon", ms.ToArray())
            End Using
            key.SetValue("ClassName", "Notepad")
        End Using
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim form As WindowManagerForm = DirectCast(f, WindowManagerForm)
                       Dim list As WindowInfoList = Front(form.ProgramRules)
                       Find(Of ListView)(list, "LV").Items(0).Selected = True
                       Click(list, "ButCopy")
                       Click(Front(form.ExcludedWindows), "ButPaste")
                       Click(Front(list), "ButSave")
                       Click(Front(form.ExcludedWindows), "ButSave")
                   End Sub)
        End Using
        Assert.Equal("Notepad", Stored("ExcludedWindows\notepad", "ClassName"))
        Assert.NotNull(Stored("ExcludedWindows\notepad", "Icon"))
    End Sub

    <Fact>
    Public Sub RuleMatchesClassCaptionAndProgram()
        ProgramRun.Sta(Sub()
                           Dim window As Shell.IconLoader = TrayWindow("Notepad", "Untitled - Notepad")
                           Dim program As String = Path.GetFileName(Process.GetCurrentProcess().MainModule.FileName)
                           Dim rule As New WindowRule With {.ClassName = "NOTEPAD", .MatchProgram = False}
                           Assert.True(rule.Matches(window))
                           rule.ClassName = "Edit"
                           Assert.False(rule.Matches(window))
                           rule = New WindowRule With {.MatchClassName = False, .MatchProgram = False, .MatchCaption = True, .Caption = "untitled - notepad"}
                           Assert.True(rule.Matches(window))
                           rule.Caption = "Untitled"
                           Assert.False(rule.Matches(window))
                           rule.ExactCaption = False
                           Assert.True(rule.Matches(window))
                           rule = New WindowRule With {.MatchClassName = False, .Program = program}
                           Assert.False(rule.Matches(window))
                           rule.ExactProgram = False
                           Assert.True(rule.Matches(window))
                           rule.Program = "other" & program
                           Assert.False(rule.Matches(window))
                           rule = New WindowRule With {.ClassName = "Notepad", .MatchProgram = False, .Enabled = False}
                           Assert.False(rule.Matches(window))
                       End Sub)
    End Sub

    <Fact>
    Public Sub GlobalOptionsSavedRefreshedAndReset()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim options As OptionPanel = DirectCast(f, WindowManagerForm).GlobalOptions
                       options.ShowTipCheckBox.Checked = False
                       options.EnableMenusCheckBox.Checked = False
                       DirectCast(options.ButtonSkinEditor, Shell.IValueSetter).Accept(3)
                       options.TurnOnOffRow.Accept(New App.Controls.HotKeyCombination(Shell.a.a.HotKeyModifiers.Ctrl, Keys.F9))
                       Click(options, "ButSave")
                       options.ShowTipCheckBox.Checked = True
                       Click(options, "ButRefresh")
                       Assert.False(options.ShowTipCheckBox.Checked)
                   End Sub)
            Assert.Equal("False", Stored("Settings", "ShowTip"))
            Assert.Equal("False", Stored("Settings", "EnableMenu"))
            Assert.Equal(3, Stored("Settings", "ButtonSkin"))
            Assert.Equal(New App.Controls.HotKeyCombination(Shell.a.a.HotKeyModifiers.Ctrl, Keys.F9).Value, Stored("Settings", "TurnOnOffHotKey"))
            run.Do(Sub(f)
                       Dim options As OptionPanel = DirectCast(f, WindowManagerForm).GlobalOptions
                       Click(options, "ButReset")
                       Assert.True(options.ShowTipCheckBox.Checked)
                       Assert.True(options.EnableMenusCheckBox.Checked)
                   End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' The auto-sized hot key rows keep their box wide enough to be clicked and typed into.
    ''' </summary>
    <Fact>
    Public Sub HotKeyRowsKeepTheirBoxWidth()
        Using run As ProgramRun = Start()
            Assert.InRange(run.Get(Function(f) Find(Of TextBox)(DirectCast(f, WindowManagerForm).GlobalOptions.TurnOnOffRow, "TB").Width), 90, 1000)
            Assert.InRange(run.Get(Function(f) Find(Of TextBox)(DirectCast(PanelOf(DirectCast(f, WindowManagerForm).GlobalOptions, "RollUp"), RollUpOptionPanel).HotKeyBox, "TB").Width), 90, 1000)
        End Using
    End Sub

    <Fact>
    Public Sub ActionTreeGroupsMovesAndResets()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim options As OptionPanel = DirectCast(f, WindowManagerForm).GlobalOptions
                       Dim tree As TreeView = ActionTree(options)
                       Assert.Equal(28, tree.Nodes.Count)
                       options.AddGroupButton.PerformClick()
                       Dim group As TreeNode = tree.SelectedNode
                       Assert.Equal("Group 1", group.Text)
                       Assert.True(options.DeleteGroupButton.Enabled)
                       Dim minimize As TreeNode = tree.Nodes("Minimize"), maximize As TreeNode = tree.Nodes("Maximize")
                       minimize.Remove()
                       group.Nodes.Add(minimize)
                       tree.SelectedNode = maximize
                       options.MoveDownButton.PerformClick()
                       Assert.Equal(1, maximize.Index)
                       Click(options, "ButSave")
                   End Sub)
            Assert.Equal("Group 1", Stored("Settings\Minimize", "Group"))
            Assert.Equal(1, Stored("Settings\Maximize", "Index"))
            run.Do(Sub(f)
                       Dim options As OptionPanel = DirectCast(f, WindowManagerForm).GlobalOptions
                       Dim tree As TreeView = options.ActionTree
                       Click(options, "ButRefresh")
                       Dim group As TreeNode = tree.Nodes("Group 1")
                       Assert.Equal({"Minimize"}, group.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name).ToArray())
                       tree.SelectedNode = group.Nodes(0)
                       options.MoveLeftButton.PerformClick()
                       Assert.Equal(group.Index + 1, tree.Nodes("Minimize").Index)
                       tree.SelectedNode = group
                       options.DeleteGroupButton.PerformClick()
                       Assert.False(tree.Nodes.ContainsKey("Group 1"))
                       Dim panel As ActionOptionPanel = PanelOf(options, "CopyTitle")
                       panel.CbMenu.Checked = False
                       options.ResetActionButton.PerformClick()
                       Assert.True(panel.CbMenu.Checked)
                       Click(options, "ButSave")
                   End Sub)
            Assert.Null(Stored("Settings\Groups\Group 1", "Text"))
            Assert.Equal("", Stored("Settings\Minimize", "Group"))
        End Using
    End Sub

    <Fact>
    Public Sub EachActionPanelSavesAndReadsBack()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim options As OptionPanel = DirectCast(f, WindowManagerForm).GlobalOptions
                       Dim flipped As New Dictionary(Of String, Boolean)
                       For Each node As TreeNode In options.ActionTree.Nodes
                           Dim boxes As List(Of KryptonCheckBox) = Checks(PanelOf(options, node.Name))
                           For index As Integer = 0 To boxes.Count - 1
                               If Not boxes(index).Enabled Then Continue For
                               boxes(index).Checked = Not boxes(index).Checked
                               flipped(node.Name & "." & index) = boxes(index).Checked
                           Next
                       Next
                       Dim opacity As OpacityOptionPanel = PanelOf(options, "Transparency")
                       DirectCast(opacity.DefaultOpacityPreview, Shell.IValueSetter).Accept("60%")
                       opacity.MenuListView.Items.Add("10%")
                       Dim resize As ResizeOptionPanel = PanelOf(options, "Resize")
                       DirectCast(resize.StartupSizeSelector, Shell.IValueSetter).Accept("800 x 50%")
                       resize.DefaultSizeTextBox.Text = "640 x 480"
                       DirectCast(DirectCast(PanelOf(options, "Priority"), PriorityOptionPanel).DefaultPanel, Shell.IValueSetter).Accept(CInt(ProcessPriorityClass.High))
                       Dim closing As ClosingOptionPanel = PanelOf(options, "Exit")
                       DirectCast(closing.ClosingMethodPanel, Shell.IValueSetter).Accept(2)
                       DirectCast(closing.InactivateDelayBox, Shell.IValueSetter).Accept(5)
                       Dim snapshot As TakeSnapshotOptionPanel = PanelOf(options, "TakeSnapshot")
                       snapshot.CaptureModeComboBox.SelectedIndex = 2
                       snapshot.FileRadioButton.PerformClick()
                       Dim monitor As SendToMonitorOptionPanel = PanelOf(options, "SendToMonitor")
                       monitor.StartupUpDown.Value = 2
                       DirectCast(monitor.SelectMonitorPanel, Shell.IValueSetter).Accept(0)
                       Click(options, "ButSave")
                       Click(options, "ButRefresh")
                       For Each pair As KeyValuePair(Of String, Boolean) In flipped
                           Dim names As String() = pair.Key.Split("."c)
                           Assert.Equal(pair.Key & "=" & pair.Value, pair.Key & "=" & Checks(PanelOf(options, names(0)))(CInt(names(1))).Checked)
                       Next
                       opacity = PanelOf(options, "Transparency")
                       Assert.Equal("60%", DirectCast(opacity.DefaultOpacityPreview, Shell.IValueSetter).Value)
                       Assert.Equal({"25%", "50%", "75%", "100%", "10%"}, opacity.MenuListView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                       resize = PanelOf(options, "Resize")
                       Assert.Equal("800 x 50%", DirectCast(resize.StartupSizeSelector, Shell.IValueSetter).Value)
                       Assert.Equal("640 x 480", resize.DefaultSizeTextBox.Text)
                       Assert.Equal(CInt(ProcessPriorityClass.High), DirectCast(DirectCast(PanelOf(options, "Priority"), PriorityOptionPanel).DefaultPanel, Shell.IValueSetter).Value)
                       closing = PanelOf(options, "Exit")
                       Assert.Equal(2, DirectCast(closing.ClosingMethodPanel, Shell.IValueSetter).Value)
                       Assert.Equal(5D, DirectCast(closing.InactivateDelayBox, Shell.IValueSetter).Value)
                       snapshot = PanelOf(options, "TakeSnapshot")
                       Assert.Equal(2, snapshot.CaptureModeComboBox.SelectedIndex)
                       Assert.True(snapshot.FileRadioButton.Checked)
                       monitor = PanelOf(options, "SendToMonitor")
                       Assert.Equal(2D, monitor.StartupUpDown.Value)
                       Assert.Equal(0, DirectCast(monitor.SelectMonitorPanel, Shell.IValueSetter).Value)
                   End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' The panel of an action, shown as a click on its node in the tree shows it.
    ''' </summary>
    Private Shared Function PanelOf(ByVal options As OptionPanel, ByVal action As String) As Object
        Dim node As TreeNode = ActionTree(options).Nodes(action)
        options.ActionTree.SelectedNode = node
        Return DirectCast(node.Tag, ShellWindow.Feature).BuildPanel
    End Function

    ''' <summary>
    ''' The tree of the actions, its tab brought to the front.
    ''' </summary>
    Private Shared Function ActionTree(ByVal options As OptionPanel) As TreeView
        Dim tabs As TabControl = Find(Of TabControl)(options, "TC")
        If tabs.SelectedTab.Name <> "TPActions" Then
            tabs.SelectedTab = Find(Of TabPage)(options, "TPActions")
            ' Mono waits forever on Xvfb for the scrolling of a tree to a node out of sight.
            options.ActionTree.Scrollable = False
        End If
        Return options.ActionTree
    End Function

    ''' <summary>
    ''' The check boxes of a panel, those of its value editors aside, in the panel's order; its binder
    ''' keeps the enabled ones.
    ''' </summary>
    Private Shared Function Checks(ByVal parent As Control) As List(Of KryptonCheckBox)
        Dim found As New List(Of KryptonCheckBox)
        For Each child As Control In parent.Controls
            If TypeOf child Is KryptonCheckBox Then found.Add(DirectCast(child, KryptonCheckBox))
            If Not TypeOf child Is Shell.IValueSetter Then found.AddRange(Checks(child))
        Next
        Return found
    End Function

    ''' <summary>
    ''' An alpha value is kept as given, though its percent rounds to another alpha.
    ''' </summary>
    <Fact>
    Public Sub OpacitySelectorKeepsTheAlphaGiven()
        ProgramRun.Sta(Sub()
                           Using selector As New OpacitySelector
                               DirectCast(selector, Shell.IValueSetter).Accept("129")
                               Assert.Equal("129", DirectCast(selector, Shell.IValueSetter).Value)
                           End Using
                       End Sub)
    End Sub

    ''' <summary>
    ''' A program rule gets its own options, kept when the picker switches to another rule and back.
    ''' </summary>
    <Fact>
    Public Sub ProgramRuleGetsItsOwnOptionsKeptWhenSwitchingRules()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim form As WindowManagerForm = DirectCast(f, WindowManagerForm)
                       Click(form.ProgramRules, "ButAdd")
                       Click(form.ProgramRules, "ButAdd")
                       Click(form.ProgramRules, "ButSave")
                       Front(form.ProgramOptions)
                       Dim picker As ToolStripComboBox = Find(Of ToolStrip)(form.ProgramOptions, "TS").Items.OfType(Of ToolStripComboBox).First()
                       picker.SelectedIndex = 0
                       form.ProgramOptions.EnableTitleButtonsCheckBox.Checked = False
                       Dim snapshot As TakeSnapshotOptionPanel = PanelOf(form.ProgramOptions, "TakeSnapshot")
                       Assert.False(snapshot.HotkeyPanel.Enabled)
                       picker.SelectedIndex = 1
                       Assert.True(form.ProgramOptions.EnableTitleButtonsCheckBox.Checked)
                       picker.SelectedIndex = 0
                       Assert.False(form.ProgramOptions.EnableTitleButtonsCheckBox.Checked)
                   End Sub)
        End Using
        Assert.Equal("False", Stored("Programs\New", "EnableButton"))
        Assert.Equal("True", Stored("Programs\New", "Enabled"))
    End Sub

    ''' <summary>
    ''' The Turn On/Off hot key: while off, a window made later is not attached (past that check,
    ''' the engine's message-only window would fail under Mono).
    ''' </summary>
    <Fact>
    Public Sub TurnOnOffHotKeyStopsAttachingWindows()
        Dim key As New App.Controls.HotKeyCombination(Shell.a.a.HotKeyModifiers.Ctrl, Keys.F11)
        Using settings As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyPath & "\Options\Settings")
            settings.SetValue("TurnOnOff", "True")
            settings.SetValue("TurnOnOffHotKey", key.Value)
        End Using
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim window As Shell.IconLoader = TrayWindow("Notepad", "Untitled - Notepad")
                       Press(key, window)
                       Assert.True(ShellWindow.Suspended)
                       ShellWindow.TrackWindow(window.Handle, True)
                       Assert.Empty(ShellWindow.ActiveWindows)
                       Press(key, window)
                       Assert.False(ShellWindow.Suspended)
                   End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' A hot key runs the action it belongs to, one in a group too, on the window in front. The
    ''' window's shell is made as CreateAndShowWindow makes it, less its message-only window.
    ''' </summary>
    <Fact>
    Public Sub HotKeyRunsItsActionOnTheWindow()
        Dim key As New App.Controls.HotKeyCombination(Shell.a.a.HotKeyModifiers.Ctrl, Keys.F9)
        Using action As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyPath & "\Options\Settings\CopyTitle")
            action.SetValue("HotKey", "True")
            action.SetValue("HotKeyCode", key.Value)
            action.SetValue("Group", "Group 1")
        End Using
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim window As Shell.IconLoader = TrayWindow("Notepad", "Untitled - Notepad")
                       Dim engine As ShellWindow = DirectCast(Activator.CreateInstance(GetType(ShellWindow), True), ShellWindow)
                       For Each field As KeyValuePair(Of String, Object) In New Dictionary(Of String, Object) From {{"_hostWindow", window}, {"_themeStore", ShellWindow.SettingsStore}, {"_hotKeyEnabled", True}}
                           GetType(ShellWindow).GetField(field.Key, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(engine, field.Value)
                       Next
                       ProgramRun.Call(engine, "RegisterFeatures")
                       ShellWindow.ActiveWindows.Add(engine)
                       Dim runHotKey As Reflection.MethodInfo = GetType(ShellWindow).GetMethod("RunHotKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
                       Clipboard.SetText("before")
                       runHotKey.Invoke(Nothing, New Object() {window, New App.Controls.HotKeyCombination(Shell.a.a.HotKeyModifiers.Ctrl, Keys.F8)})
                       Assert.Equal("before", Clipboard.GetText())
                       runHotKey.Invoke(Nothing, New Object() {window, key})
                       Assert.Equal("Untitled - Notepad", Clipboard.GetText())
                   End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' A press of a hot key the engine subscribed, with the window in front.
    ''' </summary>
    Private Shared Sub Press(ByVal key As App.Controls.HotKeyCombination, ByVal window As Shell.IconLoader)
        Dim subscriber As Object = GetType(ShellWindow).GetField("_themeSubscriber", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Dim keys As List(Of App.Controls.HotKeyCombination) = ProgramRun.Field(subscriber, "_keys")
        Dim callbacks As List(Of WindowCallback) = ProgramRun.Field(subscriber, "_callbacks")
        callbacks(keys.FindLastIndex(Function(k) k.Value = key.Value)).Invoke(window)
    End Sub

    ''' <summary>
    ''' A thread that waits on the lock of the shell list while PruneWindows runs holds, once in,
    ''' the lock of the list every other thread locks.
    ''' </summary>
    <Fact>
    Public Sub PruningKeepsTheListItsWaiterLocks()
        ProgramRun.Sta(Sub()
                           Dim entered As New Threading.ManualResetEvent(False), done As New Threading.ManualResetEvent(False)
                           Dim waiter As New Threading.Thread(Sub()
                                                                  SyncLock ShellWindow.ActiveWindows
                                                                      entered.Set()
                                                                      done.WaitOne()
                                                                  End SyncLock
                                                              End Sub)
                           SyncLock ShellWindow.ActiveWindows
                               waiter.Start()
                               While (waiter.ThreadState And Threading.ThreadState.WaitSleepJoin) = 0
                                   Threading.Thread.Sleep(10)
                               End While
                               ShellWindow.PruneWindows()
                           End SyncLock
                           entered.WaitOne()
                           Dim taken As Boolean = Threading.Monitor.TryEnter(ShellWindow.ActiveWindows)
                           If taken Then Threading.Monitor.Exit(ShellWindow.ActiveWindows)
                           done.Set()
                           waiter.Join()
                           Assert.False(taken)
                       End Sub)
    End Sub

    <Fact>
    Public Sub HiddenWindowsListed()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim window As Shell.IconLoader = TrayWindow("Notepad", "Untitled - Notepad")
                       GetType(WindowManagerForm).Assembly.GetType("App.Forms.ShellWindow").GetMethod("AddWindowEntry", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, New Object() {window})
                       Click(f, "HiddenWindowsButton")
                   End Sub)
            Dim hidden As Form = run.Get(Function(f) Application.OpenForms.OfType(Of HiddenWindowsForm).Single())
            Assert.Equal({"Untitled - Notepad"}, run.Get(Function(f) Find(Of ListView)(hidden, "LV").Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()))
            run.Do(Sub(f)
                       hidden.Close()
                       Assert.False(hidden.Visible)
                   End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' An application exit while the hidden windows are listed closes the list too.
    ''' </summary>
    <Fact>
    Public Sub ApplicationExitClosesTheHiddenWindowsList()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Click(f, "HiddenWindowsButton")
                       Dim hidden As Form = Application.OpenForms.OfType(Of HiddenWindowsForm).Single()
                       Application.Exit()
                       Assert.True(hidden.IsDisposed)
                   End Sub)
            Assert.True(run.WaitForExit())
        End Using
    End Sub
End Class
