Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Launcher
Imports TestKit

''' <summary>
''' The secure delete tool's jobs, from Program.Main, on files made for each test.
''' </summary>
Public Class SecureDeleteTests
    Implements IDisposable

    Private Const KeyPath As String = "Software\SampleVendor\WellaLor\SecureDelete"
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "securedelete-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(_folder, "sub"))
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Private Function MakeFile(ByVal name As String, ByVal length As Integer) As String
        Dim file As String = Path.Combine(_folder, name)
        Dim data(length - 1) As Byte
        Call New Random(1).NextBytes(data)
        IO.File.WriteAllBytes(file, data)
        Return file
    End Function

    Private Shared Function Rows(ByVal run As ProgramRun) As String()
        Return run.Get(Function(f) DirectCast(f.Controls.Find("LV", True)(0), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
    End Function

    <Fact>
    Public Sub EachPatternCoversTheWholeFileInBlocks()
        Dim file As String = MakeFile("big.bin", 2621440 + 7)
        For Each pattern As String In {"Sizeof1kB", "Sizeof1kFF"}
            Dim buffer As Byte() = DirectCast(GetType(MainForm).GetField(pattern, BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Byte())
            FileWiper.Overwrite(file, buffer)
            Dim data As Byte() = IO.File.ReadAllBytes(file)
            Assert.Equal(2621440 + 7, data.Length)
            Assert.True(data.All(Function(b) b = buffer(0)))
        Next
    End Sub

    <Fact>
    Public Sub DeleteWithRenameLeavesNothingBehind()
        Dim file As String = MakeFile("secret.txt", 10)
        FileWiper.DeleteFile(file, True)
        Assert.Empty(Directory.GetFiles(_folder))
    End Sub

    <Fact>
    Public Sub FilesAndFoldersFromTheCommandLineAreListedAndAMissingOneSkipped()
        MakeFile("a.bin", 2048)
        MakeFile(Path.Combine("sub", "b.bin"), 10)
        Using run As New ProgramRun(Sub() Program.Main(New String() {_folder, Path.Combine(_folder, "gone.txt")}))
            Assert.Equal(2, Rows(run).Length)
            Assert.Equal("2 KB", run.Get(Function(f) DirectCast(f.Controls.Find("LV", True)(0), ListView).Items(0).SubItems(1).Text))
        End Using
    End Sub

    <Fact>
    Public Sub StartWipesEveryListedFileAndEmptiesTheList()
        Dim a As String = MakeFile("a.bin", 3000000), b As String = MakeFile(Path.Combine("sub", "b.bin"), 10)
        Using run As New ProgramRun(Sub() Program.Main(New String() {a, b}))
            run.Do(Sub(f)
                       DirectCast(f.Controls.Find("RBUSDoD", True)(0), RadioButton).Checked = True
                       DirectCast(f.Controls.Find("CBRename", True)(0), CheckBox).Checked = True
                       DirectCast(f.Controls.Find("Butstart", True)(0), Button).PerformClick()
                   End Sub)
            ProgramRun.WaitUntil(Function() Rows(run).Length = 0)
            Assert.False(IO.File.Exists(a) OrElse IO.File.Exists(b))
            Assert.Empty(Directory.GetFiles(_folder, "*", SearchOption.AllDirectories))
        End Using
    End Sub

    <Fact>
    Public Sub LaterInstanceHandsItsFilesOnOnce()
        Dim a As String = MakeFile("a.bin", 10), b As String = MakeFile("b.bin", 10)
        Using run As New ProgramRun(Sub() Program.Main(New String() {a}))
            Assert.Single(Rows(run))
            Using later As Process = Process.Start(New ProcessStartInfo("mono", """" & GetType(MainForm).Assembly.Location & """ """ & b & """") With {.UseShellExecute = False})
                Assert.True(later.WaitForExit(20000))
            End Using
            ProgramRun.WaitUntil(Function() Rows(run).Length = 2)
            Assert.Equal({a, b}, Rows(run))
        End Using
    End Sub

    <Fact>
    Public Sub MethodPassesAndRenameAreRemembered()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            run.Do(Sub(f)
                       DirectCast(f.Controls.Find("RBRandom", True)(0), RadioButton).Checked = True
                       DirectCast(f.Controls.Find("NUD", True)(0), NumericUpDown).Value = 7
                       DirectCast(f.Controls.Find("CBRename", True)(0), CheckBox).Checked = True
                   End Sub)
        End Using
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Assert.True(run.Get(Function(f) DirectCast(f.Controls.Find("RBRandom", True)(0), RadioButton).Checked))
            Assert.Equal(7D, run.Get(Function(f) DirectCast(f.Controls.Find("NUD", True)(0), NumericUpDown).Value))
            Assert.True(run.Get(Function(f) DirectCast(f.Controls.Find("CBRename", True)(0), CheckBox).Checked))
        End Using
    End Sub
End Class
