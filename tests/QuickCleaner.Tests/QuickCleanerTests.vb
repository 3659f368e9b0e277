Imports System.IO
Imports Microsoft.Win32
Imports RegistryScanning
Imports TestKit

''' <summary>
''' The quick cleaner from its start. A clean runs only in a process of its own whose temp folder
''' is a scratch folder (Mono reads TMPDIR once per process); its home is this test project's.
''' </summary>
Public Class QuickCleanerTests
    Implements IDisposable

    Private Const ScannersKey As String = "Software\SampleVendor\WellaLor\QuickCleaner\Scanners"
    Private ReadOnly _temp As String = Path.Combine(Path.GetTempPath(), "quickcleaner-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _report As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Microsoft", "Windows", "WER", "r.txt")

    Public Sub New()
        Registry.CurrentUser.DeleteSubKeyTree(ScannersKey, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.CurrentUser.DeleteSubKeyTree(ScannersKey, False)
        If Directory.Exists(_temp) Then Directory.Delete(_temp, True)
        File.Delete(_report)
    End Sub

    <Fact>
    Public Sub AutoCleansOnlyTheEnabledItems()
        Directory.CreateDirectory(Path.Combine(_temp, "x"))
        File.WriteAllText(Path.Combine(_temp, "x", "t.dat"), "t")
        Directory.CreateDirectory(Path.GetDirectoryName(_report))
        File.WriteAllText(_report, "r")
        ' An item key without an Enabled value turns the item off; Temp has none and stays on.
        Registry.CurrentUser.CreateSubKey(ScannersKey & "\Windows\WERU").Close()
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "QuickCleaner.exe") & """ /auto") With {.UseShellExecute = False}
        start.EnvironmentVariables("TMPDIR") = _temp
        Using cleaner As Process = Process.Start(start)
            Assert.True(cleaner.WaitForExit(60000))
        End Using
        Assert.Empty(Directory.GetFileSystemEntries(_temp))
        Assert.True(File.Exists(_report))
    End Sub

    <Fact>
    Public Sub WindowListsTheScannersAsSavedAndKeepsTheChoices()
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(ScannersKey & "\Windows\WERU")
            key.SetValue("Enabled", False)
        End Using
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Dim tree As Func(Of Form, TreeView) = Function(f) DirectCast(f.Controls("TV"), TreeView)
            Assert.Equal("Windows False: Temp True, Log True, Recent True, Registry True, WER True, WERU False|InternetExplorer True: History True, InternetCache True, Cookie True",
                         run.Get(Function(f) String.Join("|", tree(f).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text & " " & n.Checked & ": " & String.Join(", ", n.Nodes.Cast(Of TreeNode)().Select(Function(c) c.Text & " " & c.Checked))))))
            run.Do(Sub(f) tree(f).Nodes(1).Checked = False)
            Assert.False(run.Get(Function(f) tree(f).Nodes(1).Nodes(2).Checked))
        End Using
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(ScannersKey & "\InternetExplorer\Cookie")
            Assert.False(CBool(key.GetValue("Enabled")))
        End Using
    End Sub
End Class
