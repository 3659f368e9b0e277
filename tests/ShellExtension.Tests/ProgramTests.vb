Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports ShellExtension
Imports TestKit

''' <summary>
''' The settings program (028) and its dialogs, each from Program.Main with its switch, on files
''' and keys made for the test.
''' </summary>
<Collection("Shell extension")>
Public Class ProgramTests
    Implements IDisposable

    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "shellext-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(P("sub"))
        File.WriteAllText(P("a.txt"), "a")
        File.WriteAllText(P("b.log"), "b")
        ExtensionTests.ClearSettings()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
        ExtensionTests.ClearSettings()
    End Sub

    Private Function P(ByVal name As String) As String
        Return Path.Combine(_folder, name)
    End Function

    Private Shared Function Start(ByVal ParamArray args As String()) As ProgramRun
        Return New ProgramRun(Sub() Program.Main(args))
    End Function

    ''' <summary>
    ''' A control of the window by its field (a WithEvents field stands as a property).
    ''' </summary>
    Private Shared Function Ctl(Of T)(ByVal target As Object, ByVal name As String) As T
        Return DirectCast(target.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target), T)
    End Function

    ''' <summary>
    ''' Opens the simple menu editor of the window and adds a root item, the last node of its tree.
    ''' </summary>
    Private Shared Function AddRootItem(ByVal f As Form) As Control
        Ctl(Of TabControl)(f, "TC").SelectedIndex = 1
        Ctl(Of TabControl)(f, "TCCM").SelectedIndex = 1
        Dim editor As Control = Ctl(Of Control)(f, "simpleMenuEditor")
        Ctl(Of ToolStripMenuItem)(editor, "TSMIAddRoot").PerformClick()
        Return editor
    End Function

    <Fact>
    Public Sub CopyPathFormatsEachPartOfThePathsAndCopiesThem()
        Using run As ProgramRun = Start("/CopyPath", P("a.txt"), P("sub"), P("b.log"))
            Dim texts As String() = run.Get(Function(f)
                                                 Ctl(Of RadioButton)(f, "RB2").Checked = True
                                                 Ctl(Of TextBox)(f, "TBchar").Text = ";"
                                                 Ctl(Of TextBox)(f, "TBpre").Text = "<"
                                                 Ctl(Of TextBox)(f, "TBsub").Text = ">"
                                                 Return Enumerable.Range(0, 4).Select(Function(i)
                                                                                          Ctl(Of ComboBox)(f, "CbB").SelectedIndex = i
                                                                                          Return Ctl(Of TextBox)(f, "TB").Text
                                                                                      End Function).ToArray()
                                             End Function)
            Assert.Equal({"<" & P("a.txt") & ">;<" & P("sub") & ">;<" & P("b.log") & ">", "<a.txt>;<sub>;<b.log>", "<a>;<sub>;<b>", "<txt>;<>;<log>"}, texts)
            run.Do(Sub(f) Ctl(Of Button)(f, "Butcopy").PerformClick())
            Assert.True(run.WaitForExit())
        End Using
        ProgramRun.Sta(Sub() Assert.Equal("<txt>;<>;<log>", Clipboard.GetText()))
    End Sub

    <Fact>
    Public Sub CopyPathKeepsTheCharactersChosenAsDefault()
        Using run As ProgramRun = Start("/CopyPath", P("a.txt"))
            run.Do(Sub(f)
                       Ctl(Of RadioButton)(f, "RB2").Checked = True
                       Ctl(Of TextBox)(f, "TBchar").Text = "|"
                       Ctl(Of TextBox)(f, "TBpre").Text = "["
                       Ctl(Of TextBox)(f, "TBsub").Text = "]"
                       ProgramRun.Call(Ctl(Of LinkLabel)(f, "LLbdf"), "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                   End Sub)
        End Using
        Using run As ProgramRun = Start("/CopyPath", P("a.txt"), P("b.log"))
            ' The new line stays the separator on load; the saved one waits in its box.
            Assert.Equal("[" & P("a.txt") & "]" & vbCrLf & "[" & P("b.log") & "]", run.Get(Function(f) Ctl(Of TextBox)(f, "TB").Text))
            Assert.Equal("|", run.Get(Function(f) Ctl(Of TextBox)(f, "TBchar").Text))
        End Using
    End Sub

    <Fact>
    Public Sub CreateHardLinkLinksTheCopiedFilesIntoTheDestination()
        Dim source As String = P("a.txt").Replace("/", "\"), dest As String = P("dest").Replace("/", "\")
        ProgramRun.Sta(Sub() Clipboard.SetFileDropList(New Specialized.StringCollection From {source, P("sub").Replace("/", "\")}))
        Using run As ProgramRun = Start("/CreateHardLink", dest)
            Assert.Equal({"False", "True"}, run.Get(Function(f) Ctl(Of ListView)(f, "LV").Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()))
            run.Do(Sub(f)
                       Ctl(Of CheckBox)(f, "CB2").Checked = False
                       Ctl(Of Button)(f, "BStart").PerformClick()
                   End Sub)
            Assert.Equal({1, -1}, run.Get(Function(f) Ctl(Of ListView)(f, "LV").Items.Cast(Of ListViewItem).Select(Function(i) i.ImageIndex).ToArray()))
        End Using
        File.WriteAllText(P(Path.Combine("dest", "a.txt")), "linked")
        Assert.Equal("linked", File.ReadAllText(P("a.txt")))
        Assert.False(Directory.Exists(P(Path.Combine("dest", "sub"))))
    End Sub

    <Fact>
    Public Sub AFolderWithAFileThatCannotBeLinkedIsMarkedFailed()
        File.WriteAllText(P(Path.Combine("sub", "x.txt")), "x")
        Directory.CreateDirectory(P(Path.Combine("dest", "sub")))
        File.WriteAllText(P(Path.Combine("dest", "sub", "x.txt")), "taken")
        ProgramRun.Sta(Sub() Clipboard.SetFileDropList(New Specialized.StringCollection From {P("sub").Replace("/", "\")}))
        Using run As ProgramRun = Start("/CreateHardLink", P("dest").Replace("/", "\"))
            run.Do(Sub(f) Ctl(Of Button)(f, "BStart").PerformClick())
            Assert.Equal({2}, run.Get(Function(f) Ctl(Of ListView)(f, "LV").Items.Cast(Of ListViewItem).Select(Function(i) i.ImageIndex).ToArray()))
        End Using
    End Sub

    <Fact>
    Public Sub GoToListIsShownMovedEditedAndSaved()
        Dim list As RegistryKey = HandlerKeys.ContextMenuHandlerKey.CreateSubKey("GoTo")
        list.CreateSubKey("00").SetValue("Text", "A")
        list.CreateSubKey("00").SetValue("Path", "/x/a")
        list.CreateSubKey("01").SetValue("Text", "B")
        list.CreateSubKey("01\00").SetValue("Text", "C")
        Using run As ProgramRun = Start("/ManageGoToFolderList")
            run.Do(Sub(f)
                       Dim tree As TreeView = Ctl(Of TreeView)(f, "TV")
                       tree.SelectedNode = tree.Nodes(1)
                       Ctl(Of ToolStripButton)(f, "TSBUp").PerformClick()
                       tree.SelectedNode = tree.Nodes(1)
                       Ctl(Of TextBox)(f, "KTBPath").Text = "/y/a"
                       Ctl(Of ToolStripButton)(f, "TSBOK").PerformClick()
                   End Sub)
        End Using
        Assert.Equal({"B", "C", "A", "/y/a"}, {"00", "00\00", "01"}.Select(Function(k) list.OpenSubKey(k).GetValue("Text")).Concat({list.OpenSubKey("01").GetValue("Path")}))
    End Sub

    <Fact>
    Public Sub SettingsWindowWritesEachOptionAndShowsItAgain()
        Const Folder As String = "Folder\shellex\ContextMenuHandlers\WellaLor"
        Const Link As String = "lnkfile\shellex\ContextMenuHandlers\WellaLor"
        Const Junction As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\BelvaNia.IconOverlayJunction"
        Const Column As String = "Folder\shellex\ColumnHandlers\{26121986-0000-0000-0000-000000000021}"
        Try
            Using run As ProgramRun = Start()
                run.Do(Sub(f)
                           Ctl(Of CheckBox)(f, "CBOwnerDraw").Checked = False
                           Ctl(Of RadioButton)(f, "RBCMAdvanced").Checked = True
                           Ctl(Of CheckBox)(f, "CBCMCustomOnRoot").Checked = True
                           Ctl(Of CheckBox)(f, "CBCM").Checked = True
                           Ctl(Of CheckBox)(f, "CBCmLnk").Checked = True
                           Ctl(Of CheckBox)(f, "CBIOJt").Checked = True
                           Ctl(Of CheckBox)(f, "CBIOAsmFilter").Checked = False
                           Ctl(Of TabControl)(f, "TC").SelectedIndex = 2
                           Ctl(Of TextBox)(f, "TBIOAsmFilter").Text = "|exe||dll|"
                           Ctl(Of Button)(f, "ButIOAsmFilter").PerformClick()
                           Ctl(Of NumericUpDown)(f, "NUDCSsize").Value = 25
                           Ctl(Of ComboBox)(f, "CbBCs").SelectedIndex = 0
                           Ctl(Of CheckBox)(f, "CBCH").Checked = True
                       End Sub)
                Dim handler As RegistryKey = HandlerKeys.ContextMenuHandlerKey
                Assert.Equal({"False", "True", "True", ""}, {handler.GetValue("OwnerDraw"), handler.GetValue("AdvancedCustomization"), handler.OpenSubKey("CustomMenu").GetValue("ShowOnRoot"), handler.GetValue("UpdateCache")})
                Assert.Equal("{26121986-0000-0000-0000-000000000001}", Registry.ClassesRoot.OpenSubKey(Folder).GetValue(""))
                Assert.Equal("{26121986-0000-0000-0000-000000000001}", Registry.ClassesRoot.OpenSubKey(Link).GetValue(""))
                Assert.Equal("{26121986-0000-0000-0000-000000000011}", Registry.LocalMachine.OpenSubKey(Junction).GetValue(""))
                Assert.Equal("BelvaNia.ColumnHandler", Registry.ClassesRoot.OpenSubKey(Column).GetValue(""))
                Assert.Equal(New Object() {"False", "exe|dll", 25, 0}, {AssemblyOverlay.IsFilterEnabled().ToString(), AssemblyOverlay.GetFilter(), ColumnHandler.GetMaxFileSize(), ColumnHandler.GetChecksumMethod()})
                ' Switching the menu off takes its keys away, the one for shortcuts too.
                run.Do(Sub(f) Ctl(Of CheckBox)(f, "CBCM").Checked = False)
                Assert.Null(Registry.ClassesRoot.OpenSubKey(Link))
            End Using
            Using run As ProgramRun = Start()
                Assert.Equal({False, True, False, True, True}, run.Get(Function(f) {"CBOwnerDraw", "RBCMAdvanced", "CBIOAsmFilter", "CBIOJt", "CBCH"}.Select(Function(n) Ctl(Of Object)(f, n).Checked).Cast(Of Boolean).ToArray()))
                Assert.Equal("exe|dll", run.Get(Function(f) Ctl(Of TextBox)(f, "TBIOAsmFilter").Text))
            End Using
        Finally
            JunctionOverlay.SetRegistered(False)
            ColumnHandler.SetColumnHandlerRegistered(False)
        End Try
    End Sub

    <Fact>
    Public Sub ItemsSwitchedOffInTheSimpleEditorLeaveTheMenu()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim main As TreeView = Ctl(Of TreeView)(Ctl(Of Control)(f, "simpleMenuEditor"), "TV2")
                       Dim copyPath As TreeNode = Flatten(main.Nodes).First(Function(n) n.Text = "Copy đường dẫn")
                       Assert.True(copyPath.Checked)
                       copyPath.Checked = False
                   End Sub)
        End Using
        ProgramRun.Sta(Sub()
                           Dim texts As String() = ExtensionTests.Texts(ExtensionTests.Query(ExtensionTests.Open(Nothing, P("a.txt").Replace("/", "\"))))
                           Assert.DoesNotContain("Copy đường dẫn", texts)
                           Assert.Contains("Tính Checksum", texts)
                       End Sub)
    End Sub

    <Fact>
    Public Sub ItemMadeInTheEditorShowsInTheMenuAndRunsItsProgram()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim editor As Control = AddRootItem(f)
                       Dim tree As TreeView = Ctl(Of TreeView)(editor, "TV")
                       tree.SelectedNode = tree.Nodes(tree.Nodes.Count - 1)
                       tree.SelectedNode.Checked = True
                       Ctl(Of TextBox)(editor, "TBName").Text = "Copy here"
                       Ctl(Of ComboBox)(editor, "CbBType").SelectedIndex = 2
                       Ctl(Of TextBox)(editor, "TBTarget").Text = "/bin/cp"
                       Ctl(Of TextBox)(editor, "TBParam").Text = "%1 " & P("copy.txt")
                       Ctl(Of ToolStripButton)(editor, "TSBApply").PerformClick()
                   End Sub)
        End Using
        Assert.Equal(New Object() {"Copy here", "2", "/bin/cp"}, {"Text", "Type", "Target"}.Select(Function(v) HandlerKeys.ContextMenuHandlerKey.OpenSubKey("CustomMenu\00").GetValue(v).ToString()).ToArray())
        ProgramRun.Sta(Sub() Assert.Equal(0, ExtensionTests.Click("Copy here", 0, Nothing, P("a.txt"))))
        ProgramRun.WaitUntil(Function() File.Exists(P("copy.txt")))
    End Sub

    <Fact>
    Public Sub RootEditorLoadsASavedGoToFolderItem()
        Dim item As RegistryKey = HandlerKeys.ContextMenuHandlerKey.CreateSubKey("RootMenu\00")
        item.SetValue("MenuID", "GoToFolder")
        item.SetValue("RootMenuItemPosition", 2)
        Using run As ProgramRun = Start()
            Assert.Equal("GoToFolder", run.Get(Function(f) DirectCast(Ctl(Of TreeView)(Ctl(Of Control)(f, "advancedMenuEditor"), "TV").Nodes(3).Tag, ShellMenuItem).MenuId.ToString()))
        End Using
    End Sub

    <Fact>
    Public Sub ANodeDraggedOverTheEmptyPartOfTheEditorTreeCanBeDropped()
        Using run As ProgramRun = Start()
            Dim effect As DragDropEffects = run.Get(Function(f)
                                                        Dim tree As TreeView = Ctl(Of TreeView)(AddRootItem(f), "TV")
                                                        Dim below As Point = tree.PointToScreen(New Point(5, tree.ClientSize.Height - 5))
                                                        Dim drag As New DragEventArgs(New DataObject(tree.Nodes(tree.Nodes.Count - 1)), 0, below.X, below.Y, DragDropEffects.Move, DragDropEffects.None)
                                                        ProgramRun.Call(tree, "OnDragOver", drag)
                                                        Return drag.Effect
                                                    End Function)
            Assert.Equal(DragDropEffects.Move, effect)
        End Using
    End Sub

    Private Shared Function Flatten(ByVal nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(Flatten(n.Nodes)))
    End Function
End Class
