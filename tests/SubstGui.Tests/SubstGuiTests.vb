Imports System.IO
Imports Microsoft.Win32
Imports SubstGui
Imports TestKit

''' <summary>
''' The virtual drive manager's jobs from Program.Main, through the subst stand-in (which keeps
''' its mappings in $HOME/.winapi-dosdevices).
''' </summary>
Public Class SubstGuiTests
    Implements IDisposable

    Private Const KeyPath As String = "Software\SampleVendor\WellaLor\SubstGUI"
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "substgui-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(_folder)
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
        File.Delete(Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".winapi-dosdevices"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
        File.Delete(Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".winapi-dosdevices"))
    End Sub

    Private Shared Function Rows(ByVal run As ProgramRun) As String()
        Return run.Get(Function(f) DirectCast(f.Controls("LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) CStr(i.Tag) & i.SubItems(1).Text).ToArray())
    End Function

    Private Shared Function Strip(ByVal f As Form, ByVal name As String) As ToolStripItem
        Return f.Controls.OfType(Of ToolStrip).SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)).First(Function(i) i.Name = name)
    End Function

    <Fact>
    Public Sub MapListAndUnmapAFolder()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            run.Do(Sub(f)
                       DirectCast(Strip(f, "TSCBDrive"), ToolStripComboBox).Text = "K:"
                       Strip(f, "TSTBPath").Text = _folder
                       Strip(f, "TSBAdd").PerformClick()
                   End Sub)
            Assert.Equal({"K:" & _folder}, Rows(run))
            Assert.DoesNotContain("K:", run.Get(Function(f) DirectCast(Strip(f, "TSCBDrive"), ToolStripComboBox).Items.Cast(Of String).ToArray()))
        End Using
        Using run As New ProgramRun(Sub() Program.Main(New String() {"M:"}))
            Assert.Equal({"K:" & _folder}, Rows(run))
            Assert.Equal("M:", run.Get(Function(f) Strip(f, "TSCBDrive").Text))
            run.Do(Sub(f)
                       DirectCast(f.Controls("LV"), ListView).Items(0).Selected = True
                       Strip(f, "TSBRemove").PerformClick()
                   End Sub)
            Assert.Empty(Rows(run))
        End Using
    End Sub
    <Fact>
    Public Sub ReloadRestoresSavedDrivesAndSkipsATakenLetter()
        Dim other As String = Directory.CreateDirectory(Path.Combine(_folder, "other")).FullName
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            run.Do(Sub(f)
                       For Each mapping As String() In {New String() {"K:", _folder}, New String() {"L:", other}}
                           DirectCast(Strip(f, "TSCBDrive"), ToolStripComboBox).Text = mapping(0)
                           Strip(f, "TSTBPath").Text = mapping(1)
                           Strip(f, "TSBAdd").PerformClick()
                       Next
                       Strip(f, "TSBSave").PerformClick()
                       Strip(f, "TSBClear").PerformClick()
                   End Sub)
            ' Clear All unmaps every row, not every other one.
            Assert.Empty(Rows(run))
            Assert.False(SubstCommand.TryGetPath("L:", Nothing))
            run.Do(Sub(f)
                       DirectCast(Strip(f, "TSCBDrive"), ToolStripComboBox).Text = "K:"
                       Strip(f, "TSTBPath").Text = other
                       Strip(f, "TSBAdd").PerformClick()
                       DirectCast(Strip(f, "TSBLoad"), ToolStripSplitButton).PerformButtonClick()
                   End Sub)
            Assert.Equal({"K:" & other, "L:" & other}, Rows(run).OrderBy(Function(r) r).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub LoadAtLogonRestoresTheSavedDrivesWithoutAWindow()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            run.Do(Sub(f) DirectCast(DirectCast(Strip(f, "TSBLoad"), ToolStripSplitButton).DropDownItems("TSMILoadAtLogon"), ToolStripMenuItem).Checked = True)
        End Using
        Dim command As String = CStr(Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "WellaLor - SubstGUI", ""))
        Assert.EndsWith(" /LogOn", command)
        Registry.CurrentUser.CreateSubKey(KeyPath).SetValue("VirtualDrives", New String() {"K:" & _folder})
        ProgramRun.Sta(Sub() Program.Main(New String() {"/LogOn"}))
        Dim mapped As String = Nothing
        Assert.True(SubstCommand.TryGetPath("K:", mapped))
        Assert.Equal(_folder, mapped)
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            run.Do(Sub(f) DirectCast(DirectCast(Strip(f, "TSBLoad"), ToolStripSplitButton).DropDownItems("TSMILoadAtLogon"), ToolStripMenuItem).Checked = False)
        End Using
        Assert.Null(Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "WellaLor - SubstGUI", Nothing))
    End Sub
End Class
