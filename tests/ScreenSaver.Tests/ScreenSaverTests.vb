Imports System.IO
Imports System.Threading
Imports Microsoft.Win32
Imports Forms
Imports TestKit

''' <summary>
''' The screen saver randomizer from Program.Main: its settings on folders made here (the windir
''' variable names the Windows folder) and its saver mode with fake .scr commands, shell scripts
''' that write their name and arguments to a log.
''' </summary>
Public Class ScreenSaverTests
    Implements IDisposable

    Private Const KeyPath As String = "Software\SampleVendor\WellaLor\ScreenSaverRandomizer"
    Private Const DesktopKey As String = "HKEY_CURRENT_USER\Control Panel\Desktop"
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "scr-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _log As String = Path.Combine(_folder, "started.log")

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(_folder, "System32"))
        Directory.CreateDirectory(Path.Combine(_folder, "user"))
        Environment.SetEnvironmentVariable("windir", _folder)
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Private Shared ReadOnly Property Key As RegistryKey
        Get
            Return Registry.CurrentUser.CreateSubKey(KeyPath)
        End Get
    End Property

    ''' <summary>
    ''' A fake screen saver under the Windows folder; a long one keeps running until it is stopped.
    ''' </summary>
    Private Function Saver(ByVal name As String, Optional ByVal long_ As Boolean = False) As String
        Dim file As String = Path.Combine(_folder, name)
        IO.File.WriteAllText(file, "#!/bin/sh" & vbLf & "echo ""$(basename ""$0"") $*"" >> '" & _log & "'" & vbLf & If(long_, "exec sleep 30" & vbLf, ""))
        Process.Start("chmod", "+x """ & file & """").WaitForExit()
        Return file
    End Function

    Private Function Started() As String()
        Return If(IO.File.Exists(_log), IO.File.ReadAllLines(_log), New String() {})
    End Function

    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return DirectCast(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Each row as "serial|name|path|X|checked".
    ''' </summary>
    Private Shared Function Rows(ByVal run As ProgramRun) As String()
        Return run.Get(Function(f) Find(Of ListView)(f, "LV").Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(1).Select(Function(s) s.Text)) & "|" & i.Checked).ToArray())
    End Function

    Private Shared Sub RunSaverMode()
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/s"}))
            Assert.True(run.WaitForExit())
        End Using
    End Sub

    <Fact>
    Public Sub SettingsListTheFolderSaversAndTheUsersOwn()
        Dim bubbles As String = Saver("Bubbles.scr"), mine As String = Saver(Path.Combine("user", "Mine.scr"))
        Saver(Path.Combine("System32", "ScreenSaverRandomizer.scr"))
        Dim described As String = Path.Combine(_folder, "System32", "Described.scr")
        File.Copy(GetType(Program).Assembly.Location, described)
        Key.SetValue("ScreenSavers", New String() {Path.Combine(_folder, "gone.scr"), mine})
        Key.SetValue("SelectedScreenSavers", New String() {mine, bubbles})
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            ' The tool's own .scr is left out; a stored file that is gone is dropped.
            Assert.Equal({"1|Bubbles|" & bubbles & "|X|True", "2|" & FileVersionInfo.GetVersionInfo(described).FileDescription & "|" & described & "|X|False", "3|Mine|" & mine & "||True"}, Rows(run))
            Assert.Equal("Dùng ScreenSaver Randomizer", run.Get(Function(f) Find(Of CheckBox)(f, "CBInstall").Text))
        End Using
    End Sub

    <Fact>
    Public Sub AddMoveSaveDeleteAndCancel()
        Dim bubbles As String = Saver("Bubbles.scr"), a As String = Saver(Path.Combine("user", "A.scr")), b As String = Saver(Path.Combine("user", "B.scr"))
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            run.Do(Sub(f)
                       ' What the Add dialog's OK hands on.
                       ProgramRun.Call(f, "AddScreenSavers", New String() {a, b}, False)
                       Dim list As ListView = Find(Of ListView)(f, "LV")
                       list.Items(2).Selected = True
                       Find(Of Button)(f, "ButUp").PerformClick()
                       list.Items(1).Checked = True
                       list.Items(2).Checked = True
                       Find(Of NumericUpDown)(f, "NUD").Value = 40000
                       Find(Of CheckBox)(f, "CBRandom").Checked = True
                       Find(Of Button)(f, "ButOK").PerformClick()
                   End Sub)
            Assert.Equal({"1|Bubbles|" & bubbles & "|X|False", "2|B|" & b & "||True", "3|A|" & a & "||True"}, Rows(run))
            run.Do(Sub(f)
                       Find(Of ListView)(f, "LV").Items(0).Selected = True
                       Find(Of ListView)(f, "LV").Items(1).Selected = True
                       Find(Of Button)(f, "ButDel").PerformClick()
                   End Sub)
            ' The folder's saver stays; the rows after a deleted one are renumbered.
            Assert.Equal({"1|Bubbles|" & bubbles & "|X|False", "2|A|" & a & "||True"}, Rows(run))
            run.Do(Sub(f) Find(Of Button)(f, "ButCancel").PerformClick())
            Assert.Equal(3, Rows(run).Length)
        End Using
        Assert.Equal({b, a}, Key.GetValue("SelectedScreenSavers"))
        Assert.Equal({b, a}, Key.GetValue("ScreenSavers"))
        Assert.Equal(RegistryValueKind.String, Key.GetValueKind("Interval"))
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Assert.Equal({"1|Bubbles|" & bubbles & "|X|False", "2|B|" & b & "||True", "3|A|" & a & "||True"}, Rows(run))
            Assert.Equal(40000D, run.Get(Function(f) Find(Of NumericUpDown)(f, "NUD").Value))
            Assert.True(run.Get(Function(f) Find(Of CheckBox)(f, "CBRandom").Checked))
        End Using
    End Sub

    <Fact>
    Public Sub PreviewAndConfigureStartTheSelectedSaver()
        Saver("Bubbles.scr")
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            run.Do(Sub(f)
                       Find(Of ListView)(f, "LV").Items(0).Selected = True
                       Find(Of Button)(f, "ButPreview").PerformClick()
                       Find(Of Button)(f, "ButConfig").PerformClick()
                   End Sub)
            ProgramRun.WaitUntil(Function() Started().Length = 2)
        End Using
        Assert.Equal({"Bubbles.scr ", "Bubbles.scr /S"}, Started().OrderBy(Function(s) s).ToArray())
    End Sub

    <Fact>
    Public Sub MakeThisToolTheSystemScreenSaverAndBack()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            run.Do(Sub(f) Find(Of CheckBox)(f, "CBInstall").Checked = True)
        End Using
        Assert.Equal(Path.Combine(_folder, "System32", "ScreenSaverRandomizer.scr"), Registry.GetValue(DesktopKey, "SCRNSAVE.EXE", Nothing))
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Assert.True(run.Get(Function(f) Find(Of CheckBox)(f, "CBInstall").Checked))
            run.Do(Sub(f) Find(Of CheckBox)(f, "CBInstall").Checked = False)
        End Using
        Assert.Equal("scrnsave.scr", Registry.GetValue(DesktopKey, "SCRNSAVE.EXE", Nothing))
    End Sub

    <Fact>
    Public Sub SaverModeStartsTheSelectedInOrderEachOnceBeforeRepeats()
        Dim savers As String() = {Saver("A.scr"), Saver("B.scr"), Saver("C.scr")}
        Key.SetValue("SelectedScreenSavers", savers)
        ' Each fake saver ends at once, as on user input: the rest of the round is kept for the next run.
        For i As Integer = 1 To 4
            RunSaverMode()
        Next
        Assert.Equal({"A.scr /S", "B.scr /S", "C.scr /S", "A.scr /S"}, Started())
        Assert.Equal({savers(1), savers(2)}, Key.GetValue("NextScreenSavers"))
    End Sub

    <Fact>
    Public Sub RandomSaverModeStartsEachOnceBeforeRepeats()
        Dim savers As String() = {Saver("A.scr"), Saver("B.scr"), Saver("C.scr")}
        Key.SetValue("SelectedScreenSavers", savers)
        Key.SetValue("Random", True)
        For i As Integer = 1 To 3
            RunSaverMode()
        Next
        Assert.Equal({"A.scr /S", "B.scr /S", "C.scr /S"}, Started().OrderBy(Function(s) s).ToArray())
        RunSaverMode()
        Dim last As String = Path.Combine(_folder, Started()(3).Split(" "c)(0))
        Assert.Equal(savers.Where(Function(s) s <> last).ToArray(), Key.GetValue("NextScreenSavers"))
    End Sub

    <Fact>
    Public Sub AfterTheIntervalTheNextSaverReplacesTheRunningOne()
        Key.SetValue("SelectedScreenSavers", New String() {Saver("One.scr", True), Saver("Two.scr", True)})
        Key.SetValue("Interval", 86400D)
        Dim second As Integer
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/s"}))
            Dim timer As Timers.Timer = run.Get(Function(f) DirectCast(ProgramRun.Field(f, "_cycleTimer"), Timers.Timer))
            ' 86400 minutes is more than a timer waits: it waits the longest it can.
            Assert.Equal(CDbl(Integer.MaxValue), timer.Interval)
            Dim first As Integer = run.Get(Function(f) DirectCast(ProgramRun.Field(f, "_screenSaverProcess"), Process).Id)
            timer.AutoReset = False
            timer.Interval = 200
            ProgramRun.WaitUntil(Function() Started().Length = 2)
            Thread.Sleep(1500)
            ' The stopped saver's exit does not end the cycle.
            Assert.False(run.WaitForExit(0))
            Assert.Throws(Of ArgumentException)(Sub() Process.GetProcessById(first))
            second = run.Get(Function(f) DirectCast(ProgramRun.Field(f, "_screenSaverProcess"), Process).Id)
        End Using
        Process.GetProcessById(second).Kill()
        Assert.Equal({"One.scr /S", "Two.scr /S"}, Started())
    End Sub

    <Fact>
    Public Sub TheIntervalSwitchRunsOnTheWindowsThread()
        Key.SetValue("SelectedScreenSavers", New String() {Saver("One.scr", True), Saver("Two.scr", True)})
        Dim onWindowThread As Boolean? = Nothing
        Dim second As Integer
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/s"}))
            Dim timer As Timers.Timer = run.Get(Function(f) DirectCast(ProgramRun.Field(f, "_cycleTimer"), Timers.Timer))
            ' Raised with the form's own handler, so it runs where the queue and the process are changed.
            AddHandler timer.Elapsed, Sub() onWindowThread = Not run.Window.InvokeRequired
            timer.AutoReset = False
            timer.Interval = 200
            ProgramRun.WaitUntil(Function() onWindowThread.HasValue)
            second = run.Get(Function(f) DirectCast(ProgramRun.Field(f, "_screenSaverProcess"), Process).Id)
        End Using
        Process.GetProcessById(second).Kill()
        Assert.True(onWindowThread)
    End Sub

    <Fact>
    Public Sub SaverModeWithNothingSelectedOpensTheSettings()
        Program.Main(New String() {"/p"})
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/s"}))
            ProgramRun.WaitUntil(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.Text = "WellaLor - Random ScreenSaver"))
            Dim message As Form = Application.OpenForms.Cast(Of Form).First(Function(f) f.Text = "WellaLor - Random ScreenSaver")
            message.Invoke(New MethodInvoker(AddressOf message.Close))
            ProgramRun.WaitUntil(Function() Application.OpenForms.OfType(Of MainForm).Any(Function(f) f.Visible))
            Dim settings As MainForm = Application.OpenForms.OfType(Of MainForm).First()
            Assert.False(run.WaitForExit(1))
            settings.Invoke(New MethodInvoker(AddressOf settings.Close))
            Assert.True(run.WaitForExit())
        End Using
        Assert.Empty(Started())
    End Sub
End Class
