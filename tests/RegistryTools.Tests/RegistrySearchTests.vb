Imports System.IO
Imports Microsoft.Win32
Imports TestKit

''' <summary>
''' The registry search and replace window (021's form), from MiscTools' start with /RSR, on keys
''' made here under HKCU\Software\RsrTest.
''' </summary>
<Collection("Registry tools")>
Public Class RegistrySearchTests
    Implements IDisposable

    ' Mono's registry keeps key names in lower case.
    Private Const TestKey As String = "software\rsrtest"
    Private Const TestPath As String = "HKEY_CURRENT_USER\" & TestKey
    Private Const SettingsKey As String = "Software\SampleVendor\WellaLor\RegistrySearchReplace"
    Private ReadOnly _backups As String = Path.Combine(c.f.ApplicationSettings.DataFolder, "RegSearchReplaceBackup")

    Public Sub New()
        ' The search options are shared by every window of the process, the ignored keys too.
        App.Options.RegistrySearchForm.SearchEngine.AllNames = New String() {}
        Registry.CurrentUser.DeleteSubKeyTree(SettingsKey, False)
        If Directory.Exists(_backups) Then Directory.Delete(_backups, True)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(TestKey)
            key.SetValue("fooName", "x")
            key.SetValue("text", "a foo b")
            key.SetValue("exp", "%X%\foo", RegistryValueKind.ExpandString)
            key.SetValue("multi", New String() {"one", "foofoo"})
            key.SetValue("dw", 42, RegistryValueKind.DWord)
            key.SetValue("qw", 42L, RegistryValueKind.QWord)
            key.SetValue("bin", New Byte() {1, &HDE, &HAD, 2})
            key.CreateSubKey("foo-key").SetValue("inner", "foo too")
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.CurrentUser.DeleteSubKeyTree(TestKey, False)
        Registry.CurrentUser.DeleteSubKeyTree(SettingsKey, False)
    End Sub

    Private Shared Function Start() As ProgramRun
        Return New ProgramRun(Sub() Program.Main(New String() {"/RSR"}))
    End Function

    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return DirectCast(f.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>
    ''' Shows the button's page, as a click needs, and clicks it.
    ''' </summary>
    Private Shared Sub Click(ByVal f As Form, ByVal name As String)
        Dim button As Button = Find(Of Button)(f, name)
        Dim page As Control = button.Parent
        Do Until TypeOf page Is TabPage
            page = page.Parent
        Loop
        DirectCast(page.Parent, TabControl).SelectedTab = DirectCast(page, TabPage)
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Expands the registry tree down to the key and checks it.
    ''' </summary>
    Private Shared Sub CheckKey(ByVal f As Form, ByVal keyPath As String)
        Dim nodes As TreeNodeCollection = Find(Of TreeView)(f, "RT").Nodes
        Dim node As TreeNode = Nothing
        For Each part As String In keyPath.Split("\"c)
            node = nodes.Cast(Of TreeNode).Single(Function(n) String.Equals(n.Text, part, StringComparison.OrdinalIgnoreCase))
            node.Expand()
            nodes = node.Nodes
        Next
        node.Checked = True
    End Sub

    ''' <summary>
    ''' The rows of a list, the texts of a row joined by "|", the key paths made short.
    ''' </summary>
    Private Shared Function Rows(ByVal run As ProgramRun, ByVal list As String) As String()
        Return run.Get(Function(f) Find(Of ListView)(f, list).Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text.Replace(TestPath, "~")))).ToArray())
    End Function

    ''' <summary>
    ''' Searches the test key for the text.
    ''' </summary>
    Private Shared Sub SearchText(ByVal run As ProgramRun, ByVal text As String)
        run.Do(Sub(f)
                   CheckKey(f, TestPath)
                   Find(Of TextBox)(f, "TBSz").Text = text
                   Click(f, "ButStartSearch")
               End Sub)
    End Sub

    ''' <summary>
    ''' Clicks the button, then OK in the confirmation the program asks; waits for the change to
    ''' end with its backup in the list.
    ''' </summary>
    Private Shared Sub ClickAndConfirm(ByVal run As ProgramRun, ByVal button As String)
        run.Window.BeginInvoke(New MethodInvoker(Sub() Click(run.Window, button)))
        Dim box As Form = Nothing
        ProgramRun.WaitUntil(Function()
                                 box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible)
                                 Return box IsNot Nothing
                             End Function)
        box.Invoke(New MethodInvoker(Sub() box.DialogResult = DialogResult.OK))
        ProgramRun.WaitUntil(Function() Rows(run, "LVBackup").Length = 1)
    End Sub

    Private Shared Function Value(ByVal name As String) As Object
        Return Registry.GetValue(TestPath, name, Nothing)
    End Function

    <Fact>
    Public Sub TextIsFoundInKeyNamesValueNamesAndStringData()
        Using run As ProgramRun = Start()
            SearchText(run, "foo")
            Assert.Equal({"1. Khóa|~\foo-key|||", "2. Tên Value|~|fooName||",
                          "3. Dữ liệu|~|text|String|a foo b", "3. Dữ liệu|~|exp|ExpandString|%X%\foo", "3. Dữ liệu|~|multi|MultiString|one" & vbLf & "foofoo" & vbLf,
                          "3. Dữ liệu|~\foo-key|inner|String|foo too"}.OrderBy(Function(s) s), Rows(run, "LVSearch").OrderBy(Function(s) s))
            Assert.Equal("6" & vbCrLf & "6", run.Get(Function(f) Find(Of Label)(f, "LbFindCount").Text))
            ' Delete on the list takes the selected rows out of it.
            run.Do(Sub(f)
                       Dim list As ListView = Find(Of ListView)(f, "LVSearch")
                       list.Items(0).Selected = True
                       list.Items(1).Selected = True
                       ProgramRun.Call(f, "HandleDeleteKeyPressed", list, New PreviewKeyDownEventArgs(Keys.Delete))
                   End Sub)
            Assert.Equal(4, Rows(run, "LVSearch").Length)
        End Using
    End Sub

    <Fact>
    Public Sub NumberIsFoundInDwordAndQwordData()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       CheckKey(f, TestPath)
                       Find(Of ComboBox)(f, "CbBType").SelectedIndex = 1
                       Find(Of NumericUpDown)(f, "NUD").Value = 42
                       Click(f, "ButStartSearch")
                   End Sub)
            Assert.Equal({"3. Dữ liệu|~|dw|DWord|42", "3. Dữ liệu|~|qw|QWord|42"}, Rows(run, "LVSearch").OrderBy(Function(s) s))
        End Using
    End Sub

    <Fact>
    Public Sub HexBytesAreFoundInBinaryData()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       CheckKey(f, TestPath)
                       Find(Of ComboBox)(f, "CbBType").SelectedIndex = 2
                       Find(Of TextBox)(f, "TBBin").Text = " de,,ad ,"
                       Click(f, "ButStartSearch")
                   End Sub)
            Assert.Equal({"3. Dữ liệu|~|bin|Binary|1,DE,AD,2,"}, Rows(run, "LVSearch"))
            Assert.Equal("de,ad", run.Get(Function(f) Find(Of TextBox)(f, "TBBin").Text))
        End Using
    End Sub

    <Fact>
    Public Sub ReplaceRenamesKeysAndValuesRewritesDataAndKeepsABackup()
        Using run As ProgramRun = Start()
            SearchText(run, "foo")
            run.Do(Sub(f)
                       Find(Of TextBox)(f, "TBSzReplace").Text = "bar"
                       Click(f, "ButReplacePreview")
                   End Sub)
            Dim preview As String() = Rows(run, "LVReplace")
            Assert.Equal(12, preview.Length)
            Assert.Contains("3. Dữ liệu|~|text|String|a bar b", preview)
            Assert.Contains("1. Khóa|~\bar-key|||", preview)
            ClickAndConfirm(run, "ButReplace")
            Assert.Empty(Rows(run, "LVReplace"))
            Assert.Equal("x", Value("barName"))
            Assert.Null(Value("fooName"))
            Assert.Equal("a bar b", Value("text"))
            Assert.Equal("%X%\bar", Registry.CurrentUser.OpenSubKey(TestKey).GetValue("exp", Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames))
            Assert.Equal({"one", "barbar"}, Value("multi"))
            Assert.Equal("bar too", Registry.GetValue(TestPath & "\bar-key", "inner", Nothing))
            Assert.Null(Registry.CurrentUser.OpenSubKey(TestKey & "\foo-key"))
            Dim backup As String = Directory.GetFiles(_backups, "*.reg").Single()
            Dim lines As String() = IO.File.ReadAllLines(backup)
            Assert.Equal({"Windows Registry Editor Version 5.00", "WellaLor - Registry Search & Replace / Delete - Backup"}, lines.Take(2))
            Assert.Contains("""text""=""a foo b""", lines)
            Assert.Contains("[" & TestPath & "\foo-key]", lines)
            Assert.Contains("[-" & TestPath & "\bar-key]", lines)
            Assert.Equal({Path.GetFileName(backup) & "|" & lines(2) & "|Search : foo|Replace : bar"}, Rows(run, "LVBackup"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteTakesAKeyWithItsSubtreeAndKeepsABackup()
        Using run As ProgramRun = Start()
            SearchText(run, "foo")
            run.Do(Sub(f) Click(f, "ButDeletePreview"))
            ' The key's own value is covered by the key.
            Assert.Equal(5, Rows(run, "LVDel").Length)
            ClickAndConfirm(run, "ButDelete")
            Assert.Empty(Rows(run, "LVDel"))
            Assert.Equal({"bin", "dw", "qw"}, Registry.CurrentUser.OpenSubKey(TestKey).GetValueNames().OrderBy(Function(s) s))
            Assert.Empty(Registry.CurrentUser.OpenSubKey(TestKey).GetSubKeyNames())
            Dim lines As String() = IO.File.ReadAllLines(Directory.GetFiles(_backups, "*.reg").Single())
            Assert.Equal({"Search : foo", "Delete"}, lines.Skip(3).Take(2))
            Assert.Contains("""inner""=""foo too""", lines)
            Assert.Contains("""exp""=hex(2):25,00,58,00,25,00,5c,00,66,00,6f,00,6f,00,00,00", lines)
            run.Do(Sub(f)
                       Find(Of ListView)(f, "LVBackup").Items(0).Selected = True
                       Click(f, "ButDelBackup")
                   End Sub)
            Assert.Empty(Rows(run, "LVBackup"))
            Assert.Empty(Directory.GetFiles(_backups))
        End Using
    End Sub

    <Fact>
    Public Sub SilentModeReplacesDuringTheWalkAndCountsTheChanges()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       CheckKey(f, TestPath)
                       Find(Of ComboBox)(f, "CbBType").SelectedIndex = 1
                       Find(Of NumericUpDown)(f, "NUD").Value = 42
                       Find(Of NumericUpDown)(f, "NUDReplace").Value = 7
                   End Sub)
            ClickAndConfirm(run, "ButSilentStart")
            Assert.Equal("2", run.Get(Function(f) Find(Of Label)(f, "LbSilentCount2").Text))
            Assert.Equal(7, Value("dw"))
            Assert.Equal(7L, Value("qw"))
            Assert.Equal("Search : 42|Replace : 7", Rows(run, "LVBackup").Single().Split("|"c).Skip(2).Aggregate(Function(a, b) a & "|" & b))
        End Using
    End Sub

    <Fact>
    Public Sub SilentModeReplacesBytesInBinaryDataAndListsTheBytesInItsBackup()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       CheckKey(f, TestPath)
                       Find(Of ComboBox)(f, "CbBType").SelectedIndex = 2
                       Find(Of TextBox)(f, "TBBin").Text = "de,ad"
                       Find(Of TextBox)(f, "TBBinReplace").Text = "be,ef"
                   End Sub)
            ClickAndConfirm(run, "ButSilentStart")
            Assert.Equal(New Byte() {1, &HBE, &HEF, 2}, Value("bin"))
            Assert.Equal("Search : de,ad|Replace : be,ef", Rows(run, "LVBackup").Single().Split("|"c).Skip(2).Aggregate(Function(a, b) a & "|" & b))
        End Using
    End Sub

    <Fact>
    Public Sub SilentDeleteTakesOnlyTheMatchingValues()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       CheckKey(f, TestPath)
                       Find(Of TextBox)(f, "TBSz").Text = "foo"
                       Find(Of RadioButton)(f, "RBSilentDelete").Checked = True
                   End Sub)
            ClickAndConfirm(run, "ButSilentStart")
            ' fooName, text, exp, multi and the key foo-key.
            Assert.Equal("5", run.Get(Function(f) Find(Of Label)(f, "LbSilentCount2").Text))
            Assert.Equal({"bin", "dw", "qw"}, Registry.CurrentUser.OpenSubKey(TestKey).GetValueNames().OrderBy(Function(s) s))
        End Using
    End Sub

    <Fact>
    Public Sub SilentDeleteOfWholeKeysLeavesAKeyOnceItIsDeleted()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       CheckKey(f, TestPath)
                       Find(Of ComboBox)(f, "CbBType").SelectedIndex = 1
                       Find(Of NumericUpDown)(f, "NUD").Value = 42
                       Find(Of RadioButton)(f, "RBSilentDelete").Checked = True
                       Find(Of RadioButton)(f, "RBDelKey").Checked = True
                   End Sub)
            ' dw and qw both match: the first takes the key, and the walk leaves it there.
            ClickAndConfirm(run, "ButSilentStart")
            Assert.Equal("1", run.Get(Function(f) Find(Of Label)(f, "LbSilentCount2").Text))
            Assert.Null(Registry.CurrentUser.OpenSubKey(TestKey))
        End Using
    End Sub

    <Fact>
    Public Sub IgnoredKeysAreSkippedAndTheOptionsAreKeptAcrossStarts()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Find(Of TextBox)(f, "TBIgnoredKeyAdd").Text = "HKCU\Software\RsrTest\Foo-Key"
                       Click(f, "ButIgnoredKeyAdd")
                       Find(Of CheckBox)(f, "CBMtSz").Checked = False
                   End Sub)
            SearchText(run, "foo")
            Assert.Equal({"2. Tên Value|~|fooName||", "3. Dữ liệu|~|exp|ExpandString|%X%\foo", "3. Dữ liệu|~|text|String|a foo b"}, Rows(run, "LVSearch").OrderBy(Function(s) s))
            ' The remove button takes the selected key out of the list and out of the search's skips.
            run.Do(Sub(f)
                       Find(Of ListView)(f, "LVIgnoredKey").Items(0).Selected = True
                       Click(f, "ButIgnoredKeyDel")
                   End Sub)
            Assert.Empty(Rows(run, "LVIgnoredKey"))
            SearchText(run, "foo")
            Assert.Equal(5, Rows(run, "LVSearch").Length)
            run.Do(Sub(f)
                       Find(Of TextBox)(f, "TBIgnoredKeyAdd").Text = "HKCU\Software\RsrTest\Foo-Key"
                       Click(f, "ButIgnoredKeyAdd")
                   End Sub)
        End Using
        Using run As ProgramRun = Start()
            Assert.Equal({"HKEY_CURRENT_USER\Software\RsrTest\Foo-Key"}, Rows(run, "LVIgnoredKey"))
            Assert.False(run.Get(Function(f) Find(Of CheckBox)(f, "CBMtSz").Checked))
            Assert.True(run.Get(Function(f) Find(Of CheckBox)(f, "CBSz").Checked))
            ' So does the Delete key on the list, once its page shows.
            run.Do(Sub(f)
                       Dim list As ListView = Find(Of ListView)(f, "LVIgnoredKey")
                       Find(Of TabControl)(f, "TC").SelectedTab = Find(Of TabPage)(f, "TPOptions")
                       list.Items(0).Selected = True
                       ProgramRun.Call(f, "HandleDeleteKeyPressed", list, New PreviewKeyDownEventArgs(Keys.Delete))
                   End Sub)
            SearchText(run, "foo")
            Assert.Equal(5, Rows(run, "LVSearch").Length)
        End Using
    End Sub

    <Fact>
    Public Sub ByteBoxesTakeOnlyHexDigitsAndCommas()
        Using run As ProgramRun = Start()
            Dim keys As String = run.Get(Function(f)
                                             Dim typed As String = ""
                                             For Each key As Char In "a9,g z" & ChrW(8)
                                                 Dim e As New KeyPressEventArgs(key)
                                                 ProgramRun.Call(f, "OnKeyPressFilter", Find(Of TextBox)(f, "TBBin"), e)
                                                 If Not e.Handled Then typed &= e.KeyChar
                                             Next
                                             Return typed
                                         End Function)
            Assert.Equal("A9," & ChrW(8), keys)
        End Using
    End Sub
End Class
