Imports System.IO
Imports Microsoft.Win32
Imports TestKit

''' <summary>
''' The suite's uninstaller, from its application start, on an uninstall entry and an install
''' folder made for the test.
''' </summary>
Public Class UninstallTests
    Implements IDisposable

    Private Const EntryPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\WellaLor"
    Private Const SettingsPath As String = "SOFTWARE\SampleVendor\WellaLor"
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "uninstall-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _install As String = Path.Combine(_folder, "install")

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(_install, "sub"))
        File.WriteAllText(Path.Combine(_install, "a.txt"), "a")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
        Registry.CurrentUser.DeleteSubKeyTree(EntryPath, False)
    End Sub

    <Fact>
    Public Sub UninstallRemovesTheListedFilesTheEntryAndTheSettings()
        Using entry As RegistryKey = Registry.CurrentUser.CreateSubKey(EntryPath)
            entry.SetValue("InstallLocation", _install)
            entry.SetValue("UninstallData", New String() {"File=" & Path.Combine(_install, "a.txt"), "Dir=" & _install, "Dir=" & Path.Combine(_install, "sub"), "Ngen=" & Path.Combine(_install, "app.exe")})
        End Using
        Registry.CurrentUser.CreateSubKey(SettingsPath & "\Checksum").SetValue("LowerCase", True)
        Using run As New ProgramRun(Sub() Global.Uninstall.My.MyApplication.Main(New String() {}))
            Assert.Equal(_install, run.Get(Function(f) f.Controls("TBpath").Text))
            run.Do(Sub(f)
                       DirectCast(f.Controls("CB2"), CheckBox).Checked = True
                       DirectCast(f.Controls("Butyes"), Button).PerformClick()
                   End Sub)
            ' The end of the run is told in a message box, then the form closes.
            ProgramRun.WaitUntil(Function() Application.OpenForms.Count = 2)
            Dim box As Form = Application.OpenForms.Cast(Of Form).First(Function(f) Not f.Controls.ContainsKey("TBpath"))
            Assert.Equal("WellaLor Uninstall", box.Text)
            box.Invoke(New MethodInvoker(AddressOf box.Close))
            Assert.True(run.WaitForExit())
        End Using
        Assert.False(Directory.Exists(_install))
        Assert.Null(Registry.CurrentUser.OpenSubKey(EntryPath))
        Assert.Null(Registry.CurrentUser.OpenSubKey(SettingsPath))
    End Sub

    ''' <summary>
    ''' "Delete all files in above folder" empties the folder, nested folders included (its last
    ''' step opens the folder, which fails here, so the step is called alone).
    ''' </summary>
    <Fact>
    Public Sub DeleteAllFilesEmptiesTheFolderWithItsSubfolders()
        File.WriteAllText(Path.Combine(Directory.CreateDirectory(Path.Combine(_install, "keep", "deep")).FullName, "b.txt"), "b")
        Registry.CurrentUser.CreateSubKey(EntryPath).SetValue("InstallLocation", _install)
        Using run As New ProgramRun(Sub() Global.Uninstall.My.MyApplication.Main(New String() {}))
            run.Do(Sub(f) ProgramRun.Call(f, "DelDir"))
        End Using
        Assert.Empty(Directory.GetFileSystemEntries(_install))
    End Sub
End Class
