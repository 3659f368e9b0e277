Imports System.IO
Imports Microsoft.Win32
Imports TestKit

''' <summary>
''' The disk cleaner's jobs, each from CleanerHost.Main on folders made for the test, the window
''' searching the test's folder.
''' </summary>
Public Class CleanerTests
    Implements IDisposable

    Private Const KeyPath As String = "Software\SampleVendor\WellaLor\DiskCleaner"
    Private ReadOnly _root As String = Path.Combine(Path.GetTempPath(), "cleaner-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _log As String = AppUtilities.LogFile(GetType(CleanerHost).Assembly)

    Public Sub New()
        Directory.CreateDirectory(_root)
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
        File.Delete(_log)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_root, True)
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
        File.Delete(_log)
    End Sub

    Private Function MakeFile(ByVal name As String, Optional ByVal text As String = "data") As String
        Dim file As String = Path.Combine(_root, name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, text)
        IO.File.SetLastWriteTime(file, New Date(2020, 1, 1))
        Return file
    End Function

    Private Shared Sub SetOption(ByVal subKey As String, ByVal name As String, ByVal value As Object)
        Registry.CurrentUser.CreateSubKey(KeyPath & subKey).SetValue(name, value)
    End Sub

    Private Function Start() As ProgramRun
        Dim run As New ProgramRun(Sub() CleanerHost.Main(New String() {}))
        run.Do(Sub(f) DirectCast(Find(f, "Folders"), ListBox).Items.Add(_root))
        Return run
    End Function

    Private Shared Function Find(ByVal parent As Control, ByVal name As String) As Control
        Return parent.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Scanner(ByVal window As Form, ByVal id As String) As ScannerBase
        Return DirectCast(window, MainForm).Scanners.First(Function(s) s.Id = id)
    End Function

    ''' <summary>
    ''' Clicks the window's button and waits until the search or delete it starts is over.
    ''' </summary>
    Private Shared Sub Click(ByVal run As ProgramRun, ByVal button As String)
        run.Do(Sub(f) DirectCast(Find(f, button), Button).PerformClick())
        ProgramRun.WaitUntil(Function() run.Get(Function(f) Find(f, "Scan").Enabled))
    End Sub

    Private Shared Sub ScanWith(ByVal run As ProgramRun, ByVal id As String)
        run.Do(Sub(f)
                   Dim tabs As TabControl = DirectCast(Find(f, "Tabs"), TabControl)
                   tabs.SelectedTab = tabs.TabPages(id)
               End Sub)
        Click(run, "Scan")
    End Sub

    Private Shared Function Rows(ByVal run As ProgramRun, ByVal id As String) As String()
        Return run.Get(Function(f) Scanner(f, id).ListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray())
    End Function

    Private Shared Sub Check(ByVal run As ProgramRun, ByVal id As String, ByVal ParamArray paths As String())
        run.Do(Sub(f)
                   For Each row As ListViewItem In Scanner(f, id).ListView.Items
                       row.Checked = paths.Contains(row.Text)
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' Clicks a button whose handler shows a dialog, and returns the dialog once it is shown.
    ''' </summary>
    Private Shared Function OpenDialog(Of T As Form)(ByVal owner As Form, ByVal button As String, Optional ByVal name As String = Nothing) As T
        Dim before As T() = Dialogs(Of T)()
        owner.BeginInvoke(New MethodInvoker(Sub() DirectCast(Find(owner, button), Button).PerformClick()))
        Dim dialog As T = Nothing
        ProgramRun.WaitUntil(Function()
                                 dialog = Dialogs(Of T)().FirstOrDefault(Function(d) Not before.Contains(d) AndAlso d IsNot owner AndAlso (name Is Nothing OrElse d.Name = name))
                                 Return dialog IsNot Nothing AndAlso dialog.Visible
                             End Function)
        Return dialog
    End Function

    ''' <summary>
    ''' The open forms of the type; Mono still lists a closed dialog among them for a while.
    ''' </summary>
    Private Shared Function Dialogs(Of T As Form)() As T()
        Do
            Try
                Return Application.OpenForms.OfType(Of T)().ToArray()
            Catch ex As InvalidOperationException ' the collection changed while read
            End Try
        Loop
    End Function

    ''' <summary>
    ''' Runs the action, which closes the dialog, on the dialog's thread and waits until the dialog
    ''' is gone: Mono drops a Close of the window that comes while its dialog is still ending.
    ''' </summary>
    Private Shared Sub CloseDialog(ByVal dialog As Form, ByVal action As Action)
        dialog.Invoke(action)
        ProgramRun.WaitUntil(Function() dialog.IsDisposed)
    End Sub

    Private Shared Function OpenOptions(ByVal run As ProgramRun, ByVal page As Integer) As OptionsForm
        Dim options As OptionsForm = OpenDialog(Of OptionsForm)(run.Window, "ShowOptions")
        options.Invoke(New MethodInvoker(Sub() DirectCast(Find(options, "Pages"), TabControl).SelectedIndex = page))
        Return options
    End Function

    Private Function MakeDuplicates() As String()
        Dim found As String() = {MakeFile("a/p.jpg", "12345"), MakeFile("b/p.jpg", "12345")}
        MakeFile("c/q.jpg", "12345")
        MakeFile("d/p.jpg", "123")
        IO.File.SetLastWriteTime(MakeFile("e/p.jpg", "12345"), New Date(2021, 1, 1))
        MakeFile("f/n.txt")
        MakeFile("g/n.txt")
        Return found
    End Function

    Private Shared Function Groups(ByVal run As ProgramRun) As String()()
        Return run.Get(Function(f) Scanner(f, "DuplicateFile").ListView.Groups.Cast(Of ListViewGroup)().Select(Function(g) g.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray()).OrderBy(Function(g) g(0)).ToArray())
    End Function

    <Fact>
    Public Sub DuplicatesOfTheCheckedTypesAreGroupedByNameSizeAndDate()
        Dim same As String() = MakeDuplicates()
        Using run As ProgramRun = Start()
            ScanWith(run, "DuplicateFile")
            Assert.Equal(same, Assert.Single(Groups(run)))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicatesWithoutTheNameOfAllFilesMatchBySizeAndDate()
        Dim same As String() = MakeDuplicates()
        SetOption("\DuplicateFile", "SameName", False)
        SetOption("\DuplicateFile", "ScanAllfile", True)
        Using run As ProgramRun = Start()
            ScanWith(run, "DuplicateFile")
            Dim found As String()() = Groups(run)
            Assert.Equal(2, found.Length)
            Assert.Equal(New String() {same(0), same(1), Path.Combine(_root, "c/q.jpg")}, found(0))
            Assert.Equal(New String() {Path.Combine(_root, "f/n.txt"), Path.Combine(_root, "g/n.txt")}, found(1))
        End Using
    End Sub

    <Fact>
    Public Sub EmptyFoldersAreFoundEmptyOnlyOrWithoutFiles()
        Directory.CreateDirectory(Path.Combine(_root, "e1"))
        Directory.CreateDirectory(Path.Combine(_root, "e2/sub"))
        MakeFile("full/x.txt")
        Using run As ProgramRun = Start()
            ScanWith(run, "EmptyFolder")
            Assert.Equal(New String() {Path.Combine(_root, "e1"), Path.Combine(_root, "e2/sub")}, Rows(run, "EmptyFolder"))
            run.Do(Sub(f) DirectCast(Find(f, "RBZero"), RadioButton).Checked = True)
            ScanWith(run, "EmptyFolder")
            Assert.Equal(New String() {Path.Combine(_root, "e1"), Path.Combine(_root, "e2")}, Rows(run, "EmptyFolder"))
        End Using
    End Sub

    <Fact>
    Public Sub JunkFilesFitTheCheckedPatternsOrAreEmptyOutsideSkippedFolders()
        Dim found As String() = {MakeFile("a.tmp"), MakeFile("sub/b.bak"), MakeFile("zero.dat", "")}
        MakeFile("c.txt")
        MakeFile("d.log")
        MakeFile("skipped/e.tmp")
        SetOption("", "SkippedFolders", New String() {Path.Combine(_root, "skipped")})
        SetOption("\JunkFile", "ScanZeroFile", True)
        Using run As ProgramRun = Start()
            ScanWith(run, "JunkFile")
            Assert.Equal(found, Rows(run, "JunkFile"))
        End Using
    End Sub

    <Fact>
    Public Sub JunkSearchWithNoStoredTypesFindsOnlyEmptyFiles()
        Dim found As String = MakeFile("zero.tmp", "")
        MakeFile("a.tmp")
        SetOption("\JunkFile", "FileTypes", New String() {})
        SetOption("\JunkFile", "ScanZeroFile", True)
        Using run As ProgramRun = Start()
            ScanWith(run, "JunkFile")
            Assert.Equal(New String() {found}, Rows(run, "JunkFile"))
        End Using
    End Sub

    <Fact>
    Public Sub ShortcutsWhoseTargetIsGoneAreFound()
        Dim target As String = MakeFile("t.txt")
        Dim gone As String = MakeFile("gone.txt")
        Dim broken As String = Path.Combine(_root, "links/broken.lnk")
        Directory.CreateDirectory(Path.GetDirectoryName(broken))
        Call New c.ShellLink(Path.Combine(_root, "links/good.lnk")) With {.TargetPath = target}.Create()
        Call New c.ShellLink(broken) With {.TargetPath = gone}.Create()
        File.Delete(gone)
        Using run As ProgramRun = Start()
            run.Do(Sub(f) DirectCast(Find(f, "CBCommonPath"), CheckBox).Checked = False)
            ScanWith(run, "BrokenShortcut")
            Assert.Equal(New String() {broken}, Rows(run, "BrokenShortcut"))
            Assert.Equal(gone, run.Get(Function(f) Scanner(f, "BrokenShortcut").ListView.Items(0).SubItems(1).Text))
        End Using
    End Sub

    <Fact>
    Public Sub ShortcutResultsFillTheirPageBelowTheCheckBox()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Dim tabs As TabControl = DirectCast(Find(f, "Tabs"), TabControl)
                       tabs.SelectedTab = tabs.TabPages("BrokenShortcut")
                   End Sub)
            Dim list As Rectangle = run.Get(Function(f) Scanner(f, "BrokenShortcut").ListView.Bounds)
            Dim view As Size = run.Get(Function(f) Scanner(f, "BrokenShortcut").ListView.Parent.ClientSize)
            Dim box As Rectangle = run.Get(Function(f) Find(f, "CBCommonPath").Bounds)
            Assert.InRange(view.Height - list.Bottom, 0, 5)
            Assert.InRange(view.Width - list.Right, 0, 5)
            Assert.True(box.Bottom <= list.Top)
        End Using
    End Sub

    <Fact>
    Public Sub CheckedJunkFilesAreDeleted()
        Dim deleted As String = MakeFile("a.tmp")
        Dim kept As String = MakeFile("b.tmp")
        Using run As ProgramRun = Start()
            ScanWith(run, "JunkFile")
            Check(run, "JunkFile", deleted)
            Click(run, "DeleteChecked")
            Assert.Equal(New String() {kept}, Rows(run, "JunkFile"))
        End Using
        Assert.False(File.Exists(deleted))
        Assert.True(File.Exists(kept))
    End Sub

    <Fact>
    Public Sub DeletingEveryFileOfAGroupRemovesTheGroup()
        Dim same As String() = MakeDuplicates()
        Using run As ProgramRun = Start()
            ScanWith(run, "DuplicateFile")
            Check(run, "DuplicateFile", same)
            Click(run, "DeleteChecked")
            Assert.Empty(Groups(run))
        End Using
        Assert.False(File.Exists(same(0)) OrElse File.Exists(same(1)))
    End Sub

    <Fact>
    Public Sub StopEndsTheSearchAndTheNextSearchIsWhole()
        For i As Integer = 1 To 5000
            Directory.CreateDirectory(Path.Combine(_root, i.ToString()))
        Next
        Using run As ProgramRun = Start()
            Dim empty As ScannerBase = run.Get(Function(f) Scanner(f, "EmptyFolder"))
            run.Do(Sub(f)
                       Dim tabs As TabControl = DirectCast(Find(f, "Tabs"), TabControl)
                       tabs.SelectedTab = tabs.TabPages("EmptyFolder")
                       DirectCast(Find(f, "Scan"), Button).PerformClick()
                   End Sub)
            Assert.True(Threading.SpinWait.SpinUntil(Function() empty.Scanning, 20000))
            Click(run, "Stop")
            Assert.InRange(Rows(run, "EmptyFolder").Length, 0, 4999)
            ScanWith(run, "EmptyFolder")
            Assert.Equal(5000, Rows(run, "EmptyFolder").Length)
        End Using
    End Sub

    ''' <summary>
    ''' Opens the skip list from the options, adds a name in place of the new row's text and
    ''' deletes one, as a user edits it; the list is taken on close.
    ''' </summary>
    Private Shared Sub EditSkipList(ByVal run As ProgramRun, ByVal page As Integer, ByVal button As String, ByVal added As String, ByVal deleted As String)
        Dim options As OptionsForm = OpenOptions(run, page)
        Dim dialog As Form = OpenDialog(Of Form)(options, button, If(page = 1, "DuplicatedSkippedFile", "JunkSkippedFile"))
        CloseDialog(dialog, Sub()
                                DirectCast(Find(dialog, "ButAdd"), Button).PerformClick()
                                Dim list As ListView = DirectCast(Find(dialog, "LV"), ListView)
                                list.Items(list.Items.Count - 1).Text = added
                                For Each row As ListViewItem In list.Items
                                    row.Selected = row.Text = deleted
                                Next
                                DirectCast(Find(dialog, "ButDel"), Button).PerformClick()
                                dialog.Close()
                            End Sub)
        CloseDialog(options, AddressOf options.Close)
    End Sub

    <Fact>
    Public Sub SkipListsAreEditedUsedAndSaved()
        MakeDuplicates()
        Dim junk As String = MakeFile("b.tmp")
        MakeFile("a.tmp")
        Using run As ProgramRun = Start()
            EditSkipList(run, 1, "DuplicateSkipped", "P.JPG", "thumbs.db")
            EditSkipList(run, 2, "JunkSkipped", "a.tmp", Nothing)
            ScanWith(run, "DuplicateFile")
            Assert.Empty(Groups(run))
            ScanWith(run, "JunkFile")
            Assert.Equal(New String() {junk}, Rows(run, "JunkFile"))
        End Using
        Assert.Equal(New String() {"desktop.ini", "ntuser.dat", "install.log", "p.jpg"}, Registry.CurrentUser.OpenSubKey(KeyPath & "\DuplicateFile").GetValue("SkippedFiles"))
        Assert.Equal(New String() {"a.tmp"}, Registry.CurrentUser.OpenSubKey(KeyPath & "\JunkFile").GetValue("SkippedFiles"))
    End Sub

    Private Shared Function Checked(ByVal options As OptionsForm, ByVal name As String) As Boolean
        Return DirectCast(options.Invoke(New Func(Of Boolean)(Function() DirectCast(Find(options, name), CheckBox).Checked)), Boolean)
    End Function

    <Fact>
    Public Sub OptionsAreSavedRestoredAndReset()
        Using run As ProgramRun = Start()
            Dim options As OptionsForm = OpenOptions(run, 0)
            CloseDialog(options, Sub()
                                     DirectCast(Find(options, "RecycleBin"), CheckBox).Checked = True
                                     DirectCast(Find(options, "SkipSystem"), CheckBox).Checked = True
                                     Find(options, "SkippedFolders").Text = "/skipped"
                                     DirectCast(Find(options, "SameDate"), CheckBox).Checked = False
                                     DirectCast(Find(options, "FileTypes"), CheckedListBox).SetItemChecked(0, False)
                                     DirectCast(Find(options, "ScanZeroFiles"), CheckBox).Checked = True
                                     DirectCast(Find(options, "JunkTypes"), CheckedListBox).SetItemChecked(0, False)
                                     options.AcceptButton.PerformClick()
                                 End Sub)
        End Using
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath)
        Assert.Equal("True", CStr(key.GetValue("RecycleBin")))
        Assert.Equal(New String() {"/skipped"}, key.GetValue("SkippedFolders"))
        Assert.Equal("False", CStr(key.OpenSubKey("DuplicateFile").GetValue("SameDate")))
        Assert.Contains("jpg=JPEG image=False", DirectCast(key.OpenSubKey("DuplicateFile").GetValue("FileTypesIniContent"), String()))
        Assert.Equal("*.tmp:Temporary files=False", DirectCast(key.OpenSubKey("JunkFile").GetValue("FileTypes"), String())(0))
        Using run As ProgramRun = Start()
            Dim options As OptionsForm = OpenOptions(run, 0)
            Assert.True(Checked(options, "RecycleBin") AndAlso Checked(options, "SkipSystem") AndAlso Checked(options, "ScanZeroFiles"))
            Assert.False(Checked(options, "SkipReadonly") OrElse Checked(options, "SameDate"))
            Assert.False(DirectCast(options.Invoke(New Func(Of Boolean)(Function() DirectCast(Find(options, "JunkTypes"), CheckedListBox).GetItemChecked(0))), Boolean))
            options.Invoke(New MethodInvoker(Sub() DirectCast(Find(options, "ResetButton"), Button).PerformClick()))
            Assert.False(Checked(options, "RecycleBin") OrElse Checked(options, "SkipSystem") OrElse Checked(options, "ScanZeroFiles"))
            Assert.True(Checked(options, "SameDate"))
            CloseDialog(options, AddressOf options.AcceptButton.PerformClick)
        End Using
        key = Registry.CurrentUser.OpenSubKey(KeyPath)
        Assert.Equal("False", CStr(key.GetValue("RecycleBin")))
        Assert.Empty(DirectCast(key.GetValue("SkippedFolders"), String()))
        Assert.Contains("jpg=JPEG image=True", DirectCast(key.OpenSubKey("DuplicateFile").GetValue("FileTypesIniContent"), String()))
    End Sub

    <Fact>
    Public Sub AFailedSearchIsWrittenToTheErrorLog()
        SetOption("", "SkipReadonly", True)
        Using run As ProgramRun = Start()
            ' A name the file system refuses: reading its attributes throws.
            run.Do(Sub(f) DirectCast(Find(f, "Folders"), ListBox).Items.Add(_root & vbNullChar))
            ScanWith(run, "JunkFile")
            Dim log As Form = OpenDialog(Of Form)(run.Window, "ShowLog", "ErrorLog")
            Dim text As String = DirectCast(log.Invoke(New Func(Of String)(Function() Find(log, "Log").Text)), String)
            CloseDialog(log, AddressOf log.Close)
            Assert.Contains("JunkFile" & Environment.NewLine & "System.ArgumentException", text)
        End Using
    End Sub
End Class
