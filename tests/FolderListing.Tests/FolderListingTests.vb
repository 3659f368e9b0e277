Imports System.IO
Imports System.Net
Imports System.Xml
Imports Microsoft.Win32
Imports FolderListing
Imports TestKit

''' <summary>
''' The folder lister's jobs, each from Program.Main on a tree made here:
''' root (Docs (Sub, notes.txt 5000 bytes), Music (a.mp3 10, b.wma 2000), .hidden, top.txt 100).
''' </summary>
Public Class FolderListingTests
    Implements IDisposable

    Private Const KeyPath As String = "Software\SampleVendor\WellaLor\FolderListing"
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "folderlisting-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _root As String = Path.Combine(_folder, "root")
    Private ReadOnly _webApp As String = Path.Combine(Shell.AppDataPaths.DataFolder, "WebApp")

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(_root, "Docs", "Sub"))
        Directory.CreateDirectory(Path.Combine(_root, "Music"))
        Directory.CreateDirectory(Path.Combine(_root, ".hidden"))
        File.WriteAllBytes(Path.Combine(_root, "Docs", "notes.txt"), New Byte(4999) {})
        File.WriteAllBytes(Path.Combine(_root, "Music", "a.mp3"), New Byte(9) {})
        File.WriteAllBytes(Path.Combine(_root, "Music", "b.wma"), New Byte(1999) {})
        File.WriteAllBytes(Path.Combine(_root, "top.txt"), New Byte(99) {})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
        If Directory.Exists(_webApp) Then Directory.Delete(_webApp, True)
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Private Shared Function Find(Of T)(ByVal f As Form, ByVal name As String) As T
        Return CType(CObj(f.Controls.Find(name, True)(0)), T)
    End Function

    Private Shared Sub Click(ByVal run As ProgramRun, ByVal handler As String)
        run.Do(Sub(f) ProgramRun.Call(f, handler, Nothing, EventArgs.Empty))
    End Sub

    Private Shared Sub CreatePage(ByVal run As ProgramRun)
        Try
            Click(run, "BCreateHTML_Click")
        Catch ex As Exception When TypeOf ex.GetBaseException() Is ComponentModel.Win32Exception
            ' Nothing on this machine opens a web address, so starting the browser fails.
        End Try
    End Sub

    Private Shared Function Check(ByVal name As String, ByVal value As Boolean) As Action(Of Form)
        Return Sub(f) Find(Of CheckBox)(f, name).Checked = value
    End Function

    ''' <summary>
    ''' The start with the tree's root typed and applied, files shown by their real names, hidden
    ''' items left out.
    ''' </summary>
    Private Function Start() As ProgramRun
        Dim run As New ProgramRun(Sub() Program.Main(New String() {}))
        run.Do(Sub(f)
                   Find(Of ComboBox)(f, "CbBFolder").Text = _root
                   ProgramRun.Call(f, "BApply_Click", Nothing, EventArgs.Empty)
                   Find(Of CheckBox)(f, "CBFile").Checked = True
                   Find(Of CheckBox)(f, "CBRealName").Checked = True
                   Find(Of CheckBox)(f, "CBHidden").Checked = False
               End Sub)
        Return run
    End Function

    ''' <summary>
    ''' The texts of the nodes shown, depth first, one per line, indented by level.
    ''' </summary>
    Private Shared Function Shown(ByVal run As ProgramRun) As String
        Return run.Get(Function(f)
                           Dim lines As New List(Of String)
                           Dim walk As Action(Of TreeNodeCollection, String) = Nothing
                           walk = Sub(nodes, indent)
                                      For Each node As TreeNode In nodes
                                          lines.Add(indent & node.Text)
                                          If node.IsExpanded Then walk(node.Nodes, indent & " ")
                                      Next
                                  End Sub
                           walk(Find(Of TreeView)(f, "ET").Nodes, "")
                           Return String.Join("|", lines)
                       End Function)
    End Function

    Private Shared Function Lines(ByVal text As String) As String
        Return String.Join("|", text.Replace(vbCr, "").TrimEnd(ControlChars.Lf).Split(ControlChars.Lf))
    End Function

    <Fact>
    Public Sub ChosenRootShowsItsFolders()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Assert.Equal(New Object() {"Desktop", "MyDocuments", "MyComputer"}, run.Get(Function(f) Find(Of ComboBox)(f, "CbBFolder").Items.Cast(Of Object).ToArray()))
            run.Do(Sub(f)
                       Find(Of ComboBox)(f, "CbBFolder").Text = "MyComputer"
                       ProgramRun.Call(f, "BApply_Click", Nothing, EventArgs.Empty)
                   End Sub)
            Assert.Equal("Computer| /", Shown(run))
            run.Do(Sub(f)
                       Find(Of ComboBox)(f, "CbBFolder").Text = _root
                       ProgramRun.Call(f, "BApply_Click", Nothing, EventArgs.Empty)
                   End Sub)
            Assert.Equal("root| .hidden| Docs| Music", Shown(run))
            Assert.Equal("root", run.Get(Function(f) Find(Of Control)(f, "TBTitle").Text))
        End Using
    End Sub

    <Fact>
    Public Sub TreeOptionsChangeTheItemsShown()
        Using run As ProgramRun = Start()
            Assert.Equal("root| Docs| Music| top.txt", Shown(run))
            run.Do(Check("CBRealName", False))
            Assert.Equal("root| Docs| Music| top", Shown(run))
            run.Do(Check("CBHideRoot", True))
            Assert.Equal("Docs|Music|top", Shown(run))
            run.Do(Check("CBHideRoot", False))
            run.Do(Check("CBInfoTip", True))
            Assert.StartsWith("Size: 1 KB" & vbCrLf & "Date modified: ", run.Get(Function(f) Find(Of TreeView)(f, "ET").Nodes(0).Nodes(2).ToolTipText))
            run.Do(Check("CBLine", True))
            run.Do(Check("CBPlusMinus", False))
            Assert.True(run.Get(Function(f) Find(Of TreeView)(f, "ET").ShowLines AndAlso Not Find(Of TreeView)(f, "ET").ShowPlusMinus))
        End Using
    End Sub

    <Fact>
    Public Sub FileFilterKeepsMatchingFilesAndRefusesInvalidCharacters()
        Using run As ProgramRun = Start()
            Dim refused As Boolean = run.Get(Function(f)
                                                 Dim e As New KeyPressEventArgs(Path.GetInvalidFileNameChars().Last(Function(ch) ch <> ChrW(8)))
                                                 ProgramRun.Call(f, "CbBFilter_KeyPress", Nothing, e)
                                                 Return e.Handled
                                             End Function)
            Assert.True(refused)
            run.Do(Sub(f)
                       Find(Of ComboBox)(f, "CbBFilter").Text = "*.mp3;*.wma"
                       ProgramRun.Call(f, "CbBFilter_PreviewKeyDown", Nothing, New PreviewKeyDownEventArgs(Keys.Enter))
                       Find(Of TreeView)(f, "ET").Nodes(0).Nodes(1).Expand()
                   End Sub)
            Assert.Equal("root| Docs| Music|  a.mp3|  b.wma", Shown(run))
            run.Do(Sub(f)
                       Find(Of ComboBox)(f, "CbBFilter").Text = "*.*"
                       ProgramRun.Call(f, "CbBFilter_PreviewKeyDown", Nothing, New PreviewKeyDownEventArgs(Keys.Enter))
                   End Sub)
            Assert.Equal("root| Docs| Music| top.txt", Shown(run))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedNodeButNotWhileALabelIsEdited()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim tree As TreeView = Find(Of TreeView)(f, "ET")
                       tree.SelectedNode = tree.Nodes(0).Nodes(0)
                       ProgramRun.Call(f, "ET_BeforeLabelEdit", Nothing, New NodeLabelEditEventArgs(tree.SelectedNode))
                       ProgramRun.Call(f, "ET_PreviewKeyDown", Nothing, New PreviewKeyDownEventArgs(Keys.Delete))
                       ProgramRun.Call(f, "ET_AfterLabelEdit", Nothing, New NodeLabelEditEventArgs(tree.SelectedNode))
                       tree.SelectedNode.Text = "Papers"
                   End Sub)
            Assert.Equal("root| Papers| Music| top.txt", Shown(run))
            run.Do(Sub(f) ProgramRun.Call(f, "ET_PreviewKeyDown", Nothing, New PreviewKeyDownEventArgs(Keys.Delete)))
            Assert.Equal("root| Music| top.txt", Shown(run))
        End Using
    End Sub

    <Fact>
    Public Sub ExpandingAddsTheDetailPatternsDownToTheDepthLimit()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Find(Of CheckBox)(f, "CBDetail").Checked = True
                       Find(Of NumericUpDown)(f, "NUDdepth").Value = 1
                       Find(Of Control)(f, "TBFolderDetail").Text = " (<s>; <d>/<f>/<I>; <2>; <9><><x>) <a"
                       Find(Of Control)(f, "TBFileDetail").Text = " [<1>, <s>]"
                       ProgramRun.Call(f, "ExpandTree", Nothing, EventArgs.Empty)
                   End Sub)
            Assert.Equal("root (6 KB; 2/1/3; File folder; ) a| Docs (4 KB; 1/1/2; File folder; ) a| Music (1 KB; 0/2/2; File folder; ) a| top.txt [1 KB, ]", Shown(run))
            run.Do(Sub(f)
                       Find(Of CheckBox)(f, "CBLimit").Checked = False
                       Find(Of Control)(f, "TBFolderDetail").Text = ""
                       ProgramRun.Call(f, "ExpandTree", Nothing, EventArgs.Empty)
                   End Sub)
            Assert.Contains("|  Sub|  notes.txt [5 KB, ]|", Shown(run))
        End Using
    End Sub

    <Fact>
    Public Sub ColumnSelectorHandsItsPatternToTheDetailBox()
        Using run As ProgramRun = Start()
            run.Window.BeginInvoke(New MethodInvoker(Sub() ProgramRun.Call(run.Window, "ButFileDetail_Click", Nothing, EventArgs.Empty)))
            ProgramRun.WaitUntil(Function() Application.OpenForms.Cast(Of Form).Any(Function(x) x.Name = "ExplorerColumnSelector" AndAlso x.Visible))
            Dim dialog As Form = Application.OpenForms.Cast(Of Form).First(Function(x) x.Name = "ExplorerColumnSelector")
            dialog.Invoke(New MethodInvoker(Sub()
                                                Dim list As ListView = Find(Of ListView)(dialog, "LV")
                                                Assert.Equal("Size", list.Items(1).Text)
                                                list.Items(1).Selected = True
                                                ProgramRun.Call(dialog, "LV_DoubleClick", Nothing, EventArgs.Empty)
                                                list.Items(1).Selected = False
                                                list.Items(3).Selected = True
                                                ProgramRun.Call(dialog, "LV_PreviewKeyDown", Nothing, New PreviewKeyDownEventArgs(Keys.Enter))
                                                Find(Of Button)(dialog, "ButOK").PerformClick()
                                            End Sub))
            ProgramRun.WaitUntil(Function() run.Get(Function(f) Find(Of Control)(f, "TBFileDetail").Text) = "<1><3>")
        End Using
    End Sub

    <Fact>
    Public Sub WizardLeadsToThePageOrTheTextSteps()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Dim steps As New List(Of String)
            Dim shown = Sub() steps.Add(run.Get(Function(f) New String() {"KHGCreateTree", "KHGType", "KHGSaveHTMLData", "KHGCreateHTML", "KHGCreateText"}.Single(Function(n) Find(Of Control)(f, n).Visible) & If(Find(Of Control)(f, "BNext").Enabled, "", " end")))
            shown()
            For Each handler As String In {"BNext_Click", "BNext_Click", "BNext_Click", "BRestore_Click", "BRestore_Click"}
                Click(run, handler)
                shown()
            Next
            run.Do(Sub(f) Find(Of ComboBox)(f, "CbBType").SelectedIndex = 1)
            Click(run, "BNext_Click")
            shown()
            Click(run, "BRestore_Click")
            shown()
            Assert.Equal("KHGCreateTree|KHGType|KHGSaveHTMLData|KHGCreateHTML end|KHGSaveHTMLData|KHGType|KHGCreateText end|KHGType", String.Join("|", steps))
        End Using
    End Sub

    <Fact>
    Public Sub TextExportWritesTabsLinesOrFullPathsAndCopies()
        Using run As ProgramRun = Start()
            Click(run, "ExpandTree")
            Dim export = Function(mode As Integer) run.Get(Function(f)
                                                                Find(Of ComboBox)(f, "CbBTab").SelectedIndex = mode
                                                                ProgramRun.Call(f, "BRefresh_Click", Nothing, EventArgs.Empty)
                                                                Return Lines(Find(Of Control)(f, "TB").Text)
                                                            End Function)
            Assert.Equal("root|" & vbTab & "Docs|" & vbTab & vbTab & "Sub|" & vbTab & vbTab & "notes.txt|" & vbTab & "Music|" & vbTab & vbTab & "a.mp3|" & vbTab & vbTab & "b.wma|" & vbTab & "top.txt", export(0))
            Assert.Equal("root|      |__Docs|      |      |__Sub|      |      |__notes.txt|      |__Music|      |      |__a.mp3|      |      |__b.wma|      |__top.txt", export(1))
            Assert.Equal("root|root\Docs|root\Docs\Sub|root\Docs\notes.txt|root\Music|root\Music\a.mp3|root\Music\b.wma|root\top.txt", export(2))
            Assert.Equal(export(2), run.Get(Function(f)
                                                ProgramRun.Call(f, "BCopy_Click", Nothing, EventArgs.Empty)
                                                Return Lines(Clipboard.GetText())
                                            End Function))
        End Using
    End Sub

    <Fact>
    Public Sub SavedTreeDataIsTheXmlThePageReadsWithItsIcons()
        Using run As ProgramRun = Start()
            run.Do(Check("CBInfoTip", True))
            run.Do(Sub(f) Find(Of TreeView)(f, "ET").Nodes(0).Nodes(1).Expand())
            Click(run, "BSaveHTMLData_Click")
        End Using
        Dim text As String = File.ReadAllText(Path.Combine(_webApp, "FolderTree.xml"))
        Assert.StartsWith("<FolderListing><Options HasRealIcon=""True"" HasInfoTip=""True"" /><Folder Text=""root"" Icon=""0"" Tip=""Date modified: ", text)
        Dim document As New XmlDocument()
        document.LoadXml(text)
        Dim root As XmlNode = document.ChildNodes(0).ChildNodes(1)
        Assert.Equal({"Docs", "Music", "top.txt"}, root.ChildNodes.Cast(Of XmlNode).Select(Function(n) n.Attributes("Text").Value))
        Assert.Empty(root.ChildNodes(0).ChildNodes)
        Assert.Equal("File|a.mp3|1", String.Join("|", root.ChildNodes(1).ChildNodes(0).Name, root.ChildNodes(1).ChildNodes(0).Attributes("Text").Value, root.ChildNodes(1).ChildNodes(0).Attributes("Icon").Value))
        Assert.Equal({"0.png", "1.png"}, Directory.GetFiles(Path.Combine(_webApp, "TreeViewImage")).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub CreatedPageIsServedWithTheTreeUntilTheWindowCloses()
        Dim url As String
        Using run As ProgramRun = Start()
            Click(run, "BSaveHTMLData_Click")
            run.Do(Sub(f) Find(Of Control)(f, "TBTitle").Text = "My tree")
            CreatePage(run)
            url = run.Get(Function(f) Find(Of Control)(f, "TBURL").Text)
            Assert.StartsWith("http://localhost:80/WebApp/Default.aspx/ShowLines=False/ShowPlusMinus=True/ExpandAll=False/UseRealIcon=True/Title=4d00790020007400720065006500/", url)
            Dim page As String = New WebClient().DownloadString(url)
            Assert.Matches("<title>\s*My tree\s*</title>", page)
            Assert.Contains(">top.txt</", page)
            Assert.Contains("src=""http://127.0.0.1:80/WebApp/TreeViewImage/1.png""", page)
            Assert.Equal(File.ReadAllBytes(Path.Combine(_webApp, "TreeViewImage", "1.png")), New WebClient().DownloadData("http://localhost:80/WebApp/TreeViewImage/1.png"))
            ' A second page, made of a changed tree while the first server runs, is served too.
            run.Do(Check("CBHidden", True))
            Click(run, "BSaveHTMLData_Click")
            CreatePage(run)
            Assert.Contains(">.hidden</", New WebClient().DownloadString(url))
        End Using
        Assert.Throws(Of WebException)(Function() New WebClient().DownloadString(url))
    End Sub
End Class
