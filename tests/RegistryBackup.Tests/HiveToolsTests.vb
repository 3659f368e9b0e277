Imports System.IO
Imports Microsoft.Win32
Imports TestKit

''' <summary>
''' The registry backup (020) and the hive compactor (023) from their Program.Main, on hive files
''' made here and a HiveList key that names them. Saving and replacing a hive are Windows calls and
''' are not run here; each start first shows the privilege message, as there is no Windows token.
''' </summary>
Public Class HiveToolsTests
    Implements IDisposable

    Private Const HiveListPath As String = "SYSTEM\CurrentControlSet\Control\HiveList"
    Private Const BackupKey As String = "Software\SampleVendor\WellaLor"
    Private Const System As String = "\REGISTRY\MACHINE\SYSTEM"
    Private ReadOnly _root As String = Path.Combine(Path.GetTempPath(), "hivetools-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _hive As String = Path.Combine(_root, "SYSTEM")
    Private ReadOnly _backups As String = Path.Combine(_root, "backups")

    Public Sub New()
        Directory.CreateDirectory(_backups)
        File.WriteAllBytes(_hive, New Byte(2047) {})
        Using list As RegistryKey = Registry.LocalMachine.CreateSubKey(HiveListPath)
            list.SetValue(System, _hive)
            list.SetValue("\REGISTRY\USER\S-1-5-20", Path.Combine(_root, "missing", "NTUSER.DAT"))
            list.SetValue("\REGISTRY\MACHINE\HARDWARE", "")
        End Using
        Registry.CurrentUser.CreateSubKey(BackupKey).SetValue("RegistryBackup", _backups)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_root, True)
        Registry.LocalMachine.DeleteSubKeyTree(HiveListPath, False)
        Registry.CurrentUser.DeleteSubKeyTree(BackupKey, False)
        Registry.CurrentUser.DeleteSubKeyTree("Software\SampleVendor\WellaLor\RegistryBackup", False)
        Registry.CurrentUser.DeleteSubKeyTree("Software\SampleVendor\WellaLor\RenewRegistry", False)
    End Sub

    ''' <summary>
    ''' Closes the message box the program shows with the answer given.
    ''' </summary>
    Private Shared Sub Answer(ByVal result As DialogResult)
        Dim box As Form = Nothing
        ProgramRun.WaitUntil(Function()
                                 Try
                                     box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible)
                                 Catch ex As InvalidOperationException
                                 End Try
                                 Return box IsNot Nothing
                             End Function)
        box.Invoke(New MethodInvoker(Sub() box.DialogResult = result))
        ProgramRun.WaitUntil(Function() Not box.Visible)
    End Sub

    Private Shared Function Start(ByVal main As Action) As ProgramRun
        Dim run As New ProgramRun(main)
        Answer(DialogResult.OK)
        Return run
    End Function

    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return DirectCast(f.Controls.Find(name, True).Single(), T)
    End Function

    Private Shared Function List(ByVal f As Form, ByVal name As String) As ListView
        Return Find(Of ListView)(f, name)
    End Function

    Private Shared Function Rows(ByVal run As ProgramRun, ByVal name As String) As String()
        Return run.Get(Function(f) List(f, name).Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)) & If(i.ForeColor = Color.Red, " red", "")).OrderBy(Function(s) s).ToArray())
    End Function

    ''' <summary>
    ''' A backup as the program writes it on Windows: its manifest and, unless missing, its folder
    ''' with the saved SYSTEM hive.
    ''' </summary>
    Private Function WriteBackup(ByVal name As String, ByVal withFolder As Boolean) As String
        File.WriteAllLines(Path.Combine(_backups, name & ".RTbak"), {"1/2/2024 3:04:00 AM", "before drivers", "False",
                           System & "=" & _hive & "=\" & name & "\1_SYSTEM", "\REGISTRY\USER\S-1-5-20=C:\NTUSER.DAT=\" & name & "\2_NTUSER.DAT"})
        If withFolder Then File.WriteAllText(Path.Combine(Directory.CreateDirectory(Path.Combine(_backups, name)).FullName, "1_SYSTEM"), "saved")
        Return Path.Combine(_backups, name)
    End Function

    <Fact>
    Public Sub StartListsTheHivesOfTheHiveList()
        Using run As ProgramRun = Start(Sub() App.Program.Main(New String() {}))
            Dim expected As String() = {"\REGISTRY\MACHINE\SYSTEM|" & _hive & "|2||", "\REGISTRY\USER\S-1-5-20|" & Path.Combine(_root, "missing", "NTUSER.DAT") & "|0|| red"}
            Assert.Equal(expected, Rows(run, "LV"))
            Assert.Equal(expected, Rows(run, "LVcustom"))
            Assert.Equal(_backups, run.Get(Function(f) f.Controls("TBdir").Text))
        End Using
    End Sub

    <Fact>
    Public Sub BackupWritesADatedFolderWithItsManifestAndListsIt()
        Using run As ProgramRun = Start(Sub() App.Program.Main(New String() {}))
            run.Do(Sub(f)
                       List(f, "LV").Items(1).Checked = False
                       Find(Of TextBox)(f, "TBdesc").Text = "before drivers"
                       Find(Of CheckBox)(f, "CBcab").Checked = False
                       f.BeginInvoke(New MethodInvoker(Sub() ProgramRun.Call(f, "ButtonBackup_Click", Nothing, EventArgs.Empty)))
                   End Sub)
            ' Unticking a hive by hand switches to the custom choice.
            Assert.True(run.Get(Function(f) Find(Of RadioButton)(f, "RBcustom").Checked))
            Answer(DialogResult.OK)
            ProgramRun.WaitUntil(Function() Rows(run, "LVrestore").Length = 1)
            Dim manifest As String = Directory.GetFiles(_backups, "*.RTbak").Single()
            Dim name As String = Path.GetFileNameWithoutExtension(manifest)
            Assert.Matches("^\d\d-\d\d-\d\d , \d\d-\d\d$", name)
            Assert.True(Directory.Exists(Path.Combine(_backups, name)))
            Dim header As String() = File.ReadAllLines(manifest)
            Assert.Equal({"before drivers", "False"}, header.Skip(1).ToArray())
            Assert.Equal({name & "|" & header(0) & "|before drivers|False"}, Rows(run, "LVrestore"))
        End Using
    End Sub

    <Fact>
    Public Sub BackupsAreReadBackRefreshedAndDeleted()
        Dim kept As String = WriteBackup("24-01-02 , 03-04", True)
        Using run As ProgramRun = Start(Sub() App.Program.Main(New String() {}))
            WriteBackup("24-01-03 , 05-06", False)
            run.Do(Sub(f) ProgramRun.Call(f, "ButtonRefresh_Click", Nothing, EventArgs.Empty))
            Assert.Equal({"24-01-02 , 03-04|1/2/2024 3:04:00 AM|before drivers|False", "24-01-03 , 05-06|1/2/2024 3:04:00 AM|before drivers|False red"}, Rows(run, "LVrestore"))
            run.Do(Sub(f)
                       Find(Of TabControl)(f, "TC").SelectedIndex = 1
                       List(f, "LVrestore").Items(0).Selected = True
                   End Sub)
            Assert.Equal({System & "|" & _hive & "|" & _backups & "\24-01-02 , 03-04\1_SYSTEM",
                          "\REGISTRY\USER\S-1-5-20|C:\NTUSER.DAT|" & _backups & "\24-01-02 , 03-04\2_NTUSER.DAT red"}, Rows(run, "LVfile"))
            Assert.Equal({True, False}, run.Get(Function(f) List(f, "LVfile").Items.Cast(Of ListViewItem).Select(Function(i) i.Checked).ToArray()))
            run.Do(Sub(f) ProgramRun.Call(f, "ButtonDel_Click", Nothing, EventArgs.Empty))
            Assert.False(File.Exists(kept & ".RTbak") OrElse Directory.Exists(kept))
            Assert.Single(Rows(run, "LVrestore"))
        End Using
    End Sub

    <Fact>
    Public Sub AcceptingAnotherFolderMovesTheBackupsThere()
        WriteBackup("24-01-02 , 03-04", True)
        Dim target As String = Directory.CreateDirectory(Path.Combine(_root, "moved")).FullName
        Using run As ProgramRun = Start(Sub() App.Program.Main(New String() {}))
            run.Do(Sub(f)
                       f.Controls("TBdir").Text = target
                       f.BeginInvoke(New MethodInvoker(Sub() ProgramRun.Call(f, "ButtonSetDirRB_Click", Nothing, EventArgs.Empty)))
                   End Sub)
            Answer(DialogResult.Yes)
            ProgramRun.WaitUntil(Function() Equals(Registry.CurrentUser.OpenSubKey(BackupKey).GetValue("RegistryBackup"), target))
            Assert.Equal("saved", File.ReadAllText(Path.Combine(target, "24-01-02 , 03-04", "1_SYSTEM")))
            Assert.True(File.Exists(Path.Combine(target, "24-01-02 , 03-04.RTbak")))
            Assert.Empty(Directory.GetFileSystemEntries(_backups))
            Assert.Single(Rows(run, "LVrestore"))
        End Using
    End Sub

    <Fact>
    Public Sub RestoreCopiesTheSavedHiveBesideTheLiveOne()
        WriteBackup("24-01-02 , 03-04", True)
        File.WriteAllText(_hive & ".bak", "from an earlier restore")
        Using run As ProgramRun = Start(Sub() App.Program.Main(New String() {}))
            run.Do(Sub(f)
                       Find(Of TabControl)(f, "TC").SelectedIndex = 1
                       List(f, "LVrestore").Items(0).Selected = True
                       ProgramRun.Call(f, "ButtonRestore_Click", Nothing, EventArgs.Empty)
                   End Sub)
            ProgramRun.WaitUntil(Function() Not File.Exists(_hive & ".bak"))
            Assert.Equal("saved", File.ReadAllText(_hive & ".tmp"))
        End Using
    End Sub

    ''' <summary>
    ''' Chooses the System hive on the import page and imports the chosen file into it.
    ''' </summary>
    Private Shared Sub ImportChosenFile(ByVal run As ProgramRun, ByVal chosen As String)
        run.Do(Sub(f)
                   Find(Of TabControl)(f, "TC").SelectedIndex = 2
                   List(f, "LVcustom").Items.Cast(Of ListViewItem).First(Function(i) i.Text = System).Selected = True
                   Find(Of RadioButton)(f, "RB2").Checked = True
                   Find(Of TextBox)(f, "TB3").Text = chosen
                   ProgramRun.Call(f, "ButtonDoCU_Click", Nothing, EventArgs.Empty)
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportCopiesTheChosenFileBesideTheHive()
        Dim chosen As String = Path.Combine(_root, "chosen.hiv")
        File.WriteAllText(chosen, "chosen")
        Using run As ProgramRun = Start(Sub() App.Program.Main(New String() {}))
            ImportChosenFile(run, chosen)
            ProgramRun.WaitUntil(Function() File.Exists(_hive & ".tmp"))
            Assert.Equal(_hive, run.Get(Function(f) Find(Of TextBox)(f, "TB1").Text))
        End Using
    End Sub

    <Fact>
    Public Sub ImportReplacesTheFilesAnEarlierImportLeft()
        Dim chosen As String = Path.Combine(_root, "chosen.hiv")
        File.WriteAllText(chosen, "chosen")
        File.WriteAllText(_hive & ".tmp", "from an earlier import")
        File.WriteAllText(_hive & ".bak", "from an earlier import")
        Using run As ProgramRun = Start(Sub() App.Program.Main(New String() {}))
            ImportChosenFile(run, chosen)
            ProgramRun.WaitUntil(Function() Not File.Exists(_hive & ".bak"))
            Assert.Equal("chosen", File.ReadAllText(_hive & ".tmp"))
        End Using
    End Sub

    <Fact>
    Public Sub RenewRegistryListsTheHivesAndClearsWhatEarlierRunsLeft()
        File.WriteAllText(_hive & ".bak", "old hive")
        File.WriteAllText(_hive & ".tmp", "unaccepted build")
        Using run As ProgramRun = Start(Sub() Program.Main(New String() {}))
            Assert.Equal({System & "|" & _hive & "|2|2|100|", "\REGISTRY\USER\S-1-5-20|" & Path.Combine(_root, "missing", "NTUSER.DAT") & "|0|0|100| red"}, Rows(run, "LV"))
            Assert.Equal({True, False}, run.Get(Function(f) List(f, "LV").Items.Cast(Of ListViewItem).OrderBy(Function(i) i.Text).Select(Function(i) i.Checked).ToArray()))
            Assert.False(File.Exists(_hive & ".bak"))
        End Using
        Assert.False(File.Exists(_hive & ".tmp"))
    End Sub
End Class
