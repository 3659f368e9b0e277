Imports System.IO
Imports TestKit

''' <summary>
''' The file splitter's jobs, each from Program.Main on a file of 2,500,000 random bytes.
''' </summary>
Public Class FileSplitterTests
    Implements IDisposable

    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "filesplitter-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _source As String = Path.Combine(_folder, "data.bin")
    Private ReadOnly _parts As String = Path.Combine(_folder, "parts")
    Private ReadOnly _bytes As Byte() = New Byte(2499999) {}

    Public Sub New()
        Directory.CreateDirectory(_parts)
        Call New Random(13).NextBytes(_bytes)
        File.WriteAllBytes(_source, _bytes)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
    End Sub

    Private Shared Function Find(Of T)(ByVal f As Form, ByVal name As String) As T
        Return CType(CObj(f.Controls.Find(name, True)(0)), T)
    End Function

    Private Shared Function Text(ByVal run As ProgramRun, ByVal name As String) As String
        Return run.Get(Function(f) Find(Of Control)(f, name).Text)
    End Function

    Private Shared Function Tool(ByVal f As Form, ByVal name As String) As ToolStripItem
        Return Find(Of ToolStrip)(f, "TS").Items(name)
    End Function

    Private Shared Function Listed(ByVal run As ProgramRun) As String()
        Return run.Get(Function(f) (From item As ListViewItem In Find(Of ListView)(f, "LV").Items Select item.Text & " " & Path.GetFileName(item.SubItems(1).Text)).ToArray())
    End Function

    ''' <summary>
    ''' A later start of the program, in a process of its own, as from the shell's menu.
    ''' </summary>
    Private Shared Sub StartAgain(ByVal ParamArray args As String())
        Dim line As String = String.Join(" ", (From a In {GetType(Program).Assembly.Location}.Concat(args) Select """" & a & """"))
        Using p As Process = Process.Start(New ProcessStartInfo("mono", line) With {.UseShellExecute = False})
            Assert.True(p.WaitForExit(60000))
        End Using
    End Sub

    Private Shared Sub Drop(ByVal f As Form, ByVal files As String())
        Dim data As New DataObject(DataFormats.FileDrop, files)
        ProgramRun.Call(f, "Lib_DragDrop", Find(Of ListView)(f, "LV"), New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ''' <summary>
    ''' Joins what the list holds into a file and returns its bytes.
    ''' </summary>
    Private Function Join(ByVal run As ProgramRun) As Byte()
        Dim target As String = Path.Combine(_folder, "joined.bin")
        run.Do(Sub(f)
                   Find(Of TextBox)(f, "TBJoinInto").Text = target
                   Tool(f, "Butjoinstart").PerformClick()
               End Sub)
        ProgramRun.WaitUntil(Function() run.Get(Function(f) Tool(f, "Butjoinstart").Enabled))
        Return File.ReadAllBytes(target)
    End Function

    Private Shared Sub StartAndWait(ByVal run As ProgramRun, ByVal setup As Action(Of Form))
        run.Do(Sub(f)
                   setup(f)
                   Find(Of Button)(f, "ButSplitStart").PerformClick()
               End Sub)
        ProgramRun.WaitUntil(Function() run.Get(Function(f) Find(Of Button)(f, "ButSplitStart").Enabled))
    End Sub

    <Fact>
    Public Sub SlashSOpensTheSplitTabWithTheFile()
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/S", _source}))
            Assert.Equal(_source, Text(run, "TBfile"))
            Assert.Equal("2500000 Bytes", Text(run, "LFileSize"))
            Assert.Equal(_folder, Text(run, "TBSplitDestination"))
            Assert.Equal(_folder & "\data_splitted.bin", Text(run, "TBCopyTo"))
            Assert.Equal(0, run.Get(Function(f) Find(Of TabControl)(f, "TC").SelectedIndex))
            Assert.True(run.Get(Function(f) Find(Of Control)(f, "TCSplit").Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub SlashJListsTheFolderInNumberOrderAndALaterStartAppends()
        For Each i As Integer In {10, 2, 1}
            File.WriteAllBytes(Path.Combine(_parts, "data.RT" & i & ".bin"), New Byte(i - 1) {})
        Next
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/J", _parts}))
            Assert.Equal({"1 data.RT1.bin", "2 data.RT2.bin", "3 data.RT10.bin"}, Listed(run))
            Assert.True(run.Get(Function(f) Find(Of RadioButton)(f, "RBJoinFilesByProgram").Checked))
            Assert.Equal(1, run.Get(Function(f) Find(Of TabControl)(f, "TC").SelectedIndex))
            StartAgain("/J", "/A", _source)
            ProgramRun.WaitUntil(Function() Listed(run).Length = 4)
            Assert.Equal({"1 data.bin", "2 data.RT1.bin", "3 data.RT2.bin", "4 data.RT10.bin"}, Listed(run))
            Assert.True(run.Get(Function(f) Find(Of RadioButton)(f, "RBJoinAnyFiles").Checked))
            StartAgain("/J", _source)
            ProgramRun.WaitUntil(Function() Listed(run).Length = 1)
        End Using
    End Sub

    <Fact>
    Public Sub SplitIntoPartsWithTheBatchThenJoinGivesTheFileBack()
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/S", _source}))
            StartAndWait(run, Sub(f)
                                  Find(Of TextBox)(f, "TBSplitDestination").Text = _parts
                                  Find(Of RadioButton)(f, "RBSplitByCount").Checked = True
                                  Find(Of NumericUpDown)(f, "NUDcount").Value = 3
                              End Sub)
            Assert.Equal({833334L, 833334L, 833332L}, From i In {1, 2, 3} Select New FileInfo(Path.Combine(_parts, "data.RT" & i & ".bin")).Length)
            Assert.Equal("COPY /B/Y ""data.RT1.bin""+""data.RT2.bin""+""data.RT3.bin"" ""data.bin""", File.ReadAllText(Path.Combine(_parts, "MergeFiles.bat")))
            ' Program mode takes only the parts of what is dropped.
            run.Do(Sub(f)
                       Find(Of TabControl)(f, "TC").SelectedIndex = 1
                       Find(Of RadioButton)(f, "RBJoinFilesByProgram").Checked = True
                       Drop(f, Directory.GetFiles(_parts).OrderBy(Function(p) p).ToArray())
                   End Sub)
            Assert.Equal({"1 data.RT1.bin", "2 data.RT2.bin", "3 data.RT3.bin"}, Listed(run))
            Assert.Equal(_bytes, Join(run))
        End Using
    End Sub

    <Fact>
    Public Sub SplitBySizeThenJoinGivesTheFileBack()
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/S", _source}))
            StartAndWait(run, Sub(f)
                                  Find(Of TextBox)(f, "TBSplitDestination").Text = _parts
                                  Find(Of CheckBox)(f, "CBCreateBatFile").Checked = False
                                  Find(Of NumericUpDown)(f, "NUDsize").Value = 1048576
                              End Sub)
            Assert.Equal({"data.RT1.bin", "data.RT2.bin", "data.RT3.bin"}, Directory.GetFiles(_parts).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))
            Assert.Equal(402848L, New FileInfo(Path.Combine(_parts, "data.RT3.bin")).Length)
            run.Do(Sub(f) Find(Of TabControl)(f, "TC").SelectedIndex = 1)
            run.Do(Sub(f) Drop(f, {3, 1, 2}.Select(Function(i) Path.Combine(_parts, "data.RT" & i & ".bin")).ToArray()))
            ' A column click sorts the dropped parts by name.
            run.Do(Sub(f) ProgramRun.Call(f, "LV_ColumnClick", Nothing, New ColumnClickEventArgs(1)))
            Assert.Equal(_bytes, Join(run))
        End Using
    End Sub

    <Fact>
    Public Sub SlashSTakesAFileOfThreeGiB()
        Dim big As String = Path.Combine(_folder, "big.bin")
        Using fs As New FileStream(big, FileMode.Create)
            fs.SetLength(3L << 30)
        End Using
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/S", big}))
            Assert.Equal("3221225472 Bytes", Text(run, "LFileSize"))
            Assert.Equal(3221225472D, run.Get(Function(f) Find(Of NumericUpDown)(f, "NUDsize").Maximum))
        End Using
    End Sub

    <Fact>
    Public Sub ACountWhosePartsPassTheEndWritesOnlyThePartsThatHoldData()
        Dim small As String = Path.Combine(_folder, "small.bin")
        File.WriteAllBytes(small, _bytes.Take(1000).ToArray())
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/S", small}))
            StartAndWait(run, Sub(f)
                                  Find(Of TextBox)(f, "TBSplitDestination").Text = _parts
                                  Find(Of CheckBox)(f, "CBCreateBatFile").Checked = False
                                  Find(Of RadioButton)(f, "RBSplitByCount").Checked = True
                                  Find(Of NumericUpDown)(f, "NUDcount").Value = 37
                              End Sub)
        End Using
        ' Parts of 28 bytes: 35 full ones and a last one of 20.
        Dim parts = Enumerable.Range(1, 36).Select(Function(i) File.ReadAllBytes(Path.Combine(_parts, "small.RT" & i & ".bin")))
        Assert.Equal(36, Directory.GetFiles(_parts).Length)
        Assert.Equal(20, parts.Last().Length)
        Assert.Equal(_bytes.Take(1000), parts.SelectMany(Function(b) b))
    End Sub

    <Fact>
    Public Sub CopiesAByteRange()
        Dim target As String = Path.Combine(_folder, "range.bin")
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/S", _source}))
            StartAndWait(run, Sub(f)
                                  Find(Of TabControl)(f, "TCSplit").SelectedIndex = 1
                                  Find(Of TextBox)(f, "TBCopyTo").Text = target
                                  Find(Of NumericUpDown)(f, "NUDcopystart").Value = 101
                                  Find(Of NumericUpDown)(f, "NUDcopysize").Value = 50
                              End Sub)
            Assert.Equal(150D, run.Get(Function(f) Find(Of NumericUpDown)(f, "NUDcopyend").Value))
        End Using
        Assert.Equal(_bytes.Skip(100).Take(50), File.ReadAllBytes(target))
    End Sub

    <Fact>
    Public Sub AMissingDestinationShowsTheErrorAndSplitsNothing()
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/S", _source}))
            Dim message As String = run.Get(Function(f)
                                                Find(Of TextBox)(f, "TBSplitDestination").Text = Path.Combine(_folder, "missing")
                                                Find(Of Button)(f, "ButSplitStart").PerformClick()
                                                Return DirectCast(ProgramRun.Field(f, "Provider"), ErrorProvider).GetError(Find(Of Control)(f, "TBSplitDestination"))
                                            End Function)
            Assert.NotEqual("", message)
            Assert.True(run.Get(Function(f) Find(Of Control)(f, "TCSplit").Enabled AndAlso Find(Of Control)(f, "ButSplitStart").Enabled))
        End Using
        Assert.Empty(Directory.GetFiles(_parts))
    End Sub

    <Fact>
    Public Sub JoinListMovesAndDeletesAndRenumbers()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            run.Do(Sub(f) Find(Of TabControl)(f, "TC").SelectedIndex = 1)
            run.Do(Sub(f)
                       Drop(f, {"a.txt", "b.txt", "c.txt"}.Select(Function(n) Path.Combine(_parts, n)).Select(Function(p)
                                                                                                                 File.WriteAllText(p, p)
                                                                                                                 Return p
                                                                                                             End Function).ToArray())
                       Dim lv As ListView = Find(Of ListView)(f, "LV")
                       lv.Items(2).Selected = True
                       Tool(f, "Butup").PerformClick()
                   End Sub)
            Assert.Equal({"1 a.txt", "2 c.txt", "3 b.txt"}, Listed(run))
            run.Do(Sub(f)
                       Find(Of ListView)(f, "LV").SelectedItems.Clear()
                       Find(Of ListView)(f, "LV").Items(0).Selected = True
                       Tool(f, "Butdel").PerformClick()
                   End Sub)
            Assert.Equal({"1 c.txt", "2 b.txt"}, Listed(run))
        End Using
    End Sub
End Class
