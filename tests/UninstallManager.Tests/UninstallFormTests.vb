Imports Microsoft.Win32
Imports TestKit

''' <summary>
''' The Add/Remove Programs editor, from its start, on uninstall entries made for each test.
''' </summary>
Public Class UninstallFormTests
    Implements IDisposable

    Private Const UninstallPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"
    Private ReadOnly _name As String = "Test-" & Guid.NewGuid().ToString("N")

    Public Sub New()
        Using entry As RegistryKey = Registry.CurrentUser.CreateSubKey(UninstallPath & "\" & _name)
            entry.SetValue("DisplayName", _name)
            entry.SetValue("UninstallString", "/bin/true --remove")
        End Using
        Registry.CurrentUser.CreateSubKey(UninstallPath & "\NoCommand").SetValue("DisplayName", "No command")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.CurrentUser.DeleteSubKeyTree(UninstallPath & "\" & _name, False)
        Registry.CurrentUser.DeleteSubKeyTree(UninstallPath & "\NoCommand", False)
    End Sub

    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Function Row(ByVal run As ProgramRun) As ListViewItem
        Return run.Get(Function(f) Find(Of ListView)(f, "LV1").Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.SubItems(2).Text.EndsWith(_name, StringComparison.OrdinalIgnoreCase)))
    End Function

    <Fact>
    Public Sub ListsEntriesWithANameAndACommandAndEditsOne()
        Using run As New ProgramRun(Sub() UninstallManager.Program.Main(New String() {}))
            Assert.Equal("/bin/true --remove", run.Get(Function(f) Row(run).SubItems(1).Text))
            Assert.DoesNotContain("No command", run.Get(Function(f) Find(Of ListView)(f, "LV1").Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()))
            run.Do(Sub(f)
                       Row(run).Selected = True
                       Find(Of TextBox)(f, "TBname").Text = "Renamed"
                       Find(Of TextBox)(f, "TBcmd").Text = "/bin/false"
                       Find(Of Button)(f, "ButOK").PerformClick()
                   End Sub)
        End Using
        Using entry As RegistryKey = Registry.CurrentUser.OpenSubKey(UninstallPath & "\" & _name)
            Assert.Equal("Renamed", entry.GetValue("DisplayName"))
            Assert.Equal("/bin/false", entry.GetValue("UninstallString"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheEntryAndItsRow()
        Using run As New ProgramRun(Sub() UninstallManager.Program.Main(New String() {}))
            run.Do(Sub(f)
                       Row(run).Selected = True
                       Find(Of Button)(f, "ButDel").PerformClick()
                   End Sub)
            Assert.Null(Row(run))
        End Using
        Assert.Null(Registry.CurrentUser.OpenSubKey(UninstallPath & "\" & _name))
    End Sub

    <Fact>
    Public Sub UninstallRunsTheCommandAndReloadsWhenItEnds()
        Using entry As RegistryKey = Registry.CurrentUser.OpenSubKey(UninstallPath & "\" & _name, True)
            entry.SetValue("UninstallString", "/bin/sh -c ""sleep 1""")
        End Using
        Using run As New ProgramRun(Sub() UninstallManager.Program.Main(New String() {}))
            run.Do(Sub(f)
                       Row(run).Selected = True
                       Find(Of Button)(f, "ButUninstall").PerformClick()
                   End Sub)
            ' The uninstaller removes its entry, as a real one does; the list shows that once it ends.
            Registry.CurrentUser.DeleteSubKeyTree(UninstallPath & "\" & _name)
            ProgramRun.WaitUntil(Function() Row(run) Is Nothing)
        End Using
    End Sub
End Class
