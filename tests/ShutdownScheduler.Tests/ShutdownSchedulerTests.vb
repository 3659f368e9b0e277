Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports ShutdownScheduler
Imports TestKit

''' <summary>
''' The shutdown scheduler's jobs from Program.Main, with its tasks kept by the Task Scheduler
''' stand-in (files in $HOME/.tasks).
''' </summary>
Public Class ShutdownSchedulerTests
    Implements IDisposable

    Private Const Creator As String = "WellaLor - Shutdown Scheduler"

    Public Sub New()
        If Directory.Exists(CTaskScheduler.Folder) Then Directory.Delete(CTaskScheduler.Folder, True)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(CTaskScheduler.Folder) Then Directory.Delete(CTaskScheduler.Folder, True)
    End Sub

    ''' <summary>
    ''' The open window of the type, once shown (a dialog opened by a click).
    ''' </summary>
    Private Shared Function WaitForm(Of T As Form)() As T
        Dim found As T = Nothing
        ProgramRun.WaitUntil(Function()
                                 found = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                 Return found IsNot Nothing
                             End Function)
        Return found
    End Function

    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Click(ByVal form As Form, ByVal name As String)
        form.BeginInvoke(New MethodInvoker(AddressOf Find(Of Button)(form, name).PerformClick))
    End Sub

    Private Shared Function Rows(ByVal run As ProgramRun) As String()
        Return run.Get(Function(f) Find(Of ListView)(f, "LVTasks").Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray())
    End Function

    Private Shared Function TaskFile(ByVal name As String) As String()
        Return File.ReadAllLines(Path.Combine(CTaskScheduler.Folder, name & ".job"))
    End Function

    ''' <summary>
    ''' A daily task at 23:59 made through the program's own scheduler classes, as the wizard makes
    ''' one.
    ''' </summary>
    Private Shared Sub AddTask(ByVal name As String, ByVal taskCreator As String, ByVal application As String)
        Dim task As TaskDefinition = Program.ShutdownApp.b(name)
        task.d(taskCreator)
        task.e(application)
        task.b("before")
        Dim trigger As TriggerDefinition = task.kl()
        trigger.b(Date.Today)
        trigger.f(23US)
        trigger.gt(59US)
        trigger.a([Step].Step1)
        trigger.b(1US)
        trigger.kr()
        task.f(name)
    End Sub

    <Fact>
    Public Sub WizardCreatesAMessageTaskThatCarriesItsCommandLine()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Click(run.Window, "ButCreate")
            Dim wizard As CreateTaskForm = WaitForm(Of CreateTaskForm)()
            wizard.Invoke(Sub()
                              Find(Of ComboBox)(wizard, "CbBType").SelectedIndex = 1
                              Find(Of TextBox)(wizard, "TBMsgTitle").Text = "Giờ nghỉ"
                              Find(Of TextBox)(wizard, "TBMsgContent").Text = "Đi ăn trưa"
                              Find(Of NumericUpDown)(wizard, "NUDMsg").Value = 30
                              Find(Of CheckBox)(wizard, "CBsound").Checked = False
                              Find(Of Button)(wizard, "ButNext").PerformClick()
                              Find(Of ComboBox)(wizard, "CbBTrigger").SelectedIndex = 1
                              Find(Of DateTimePicker)(wizard, "DTPTime").Value = Date.Today.AddHours(23.5)
                              Find(Of Button)(wizard, "ButNext").PerformClick()
                              Find(Of Button)(wizard, "ButNext").PerformClick()
                              Find(Of Button)(wizard, "ButNext").PerformClick()
                          End Sub)
            ProgramRun.WaitUntil(Function() Rows(run).Length = 1)
            Assert.Matches("^WellaLor - Scheduled Message\|.*" & Date.Today.AddHours(23.5).ToString("t") & "\|$", Rows(run)(0))
        End Using
        Dim lines As String() = TaskFile("WellaLor - Scheduled Message")
        Assert.Contains("Creator=" & Creator, lines)
        Assert.Contains("Trigger=1 " & Date.Today.Year & " " & Date.Today.Month & " " & Date.Today.Day & " 23 30 1 0 0", lines)
        Dim args As String() = lines.Single(Function(l) l.StartsWith("Parameters=")).Substring(11).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(New String() {"/Message", "/Title", "/Content", "/Time"}, args.Select(Function(a) a.Split(":"c)(0)))
        Assert.Equal("Giờ nghỉ", Utilities.DecodeUnicodeHex(ArgumentParser.GetValue(args, "/Title", "")))
        Assert.Equal("Đi ăn trưa", Utilities.DecodeUnicodeHex(ArgumentParser.GetValue(args, "/Content", "")))
        Assert.Equal(30, ArgumentParser.GetValue(args, "/Time", 0))
    End Sub

    <Fact>
    Public Sub WizardLastLeavesOnlyTheLastPageShown()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Click(run.Window, "ButCreate")
            Dim wizard As CreateTaskForm = WaitForm(Of CreateTaskForm)()
            Dim shown As Boolean()() = wizard.Invoke(Function()
                                                         Dim navigator As WizardNavigator = DirectCast(ProgramRun.Field(wizard, "_pUI"), WizardNavigator)
                                                         Dim pages As Control() = DirectCast(ProgramRun.Field(navigator, "pages"), List(Of IWizardPage)).Cast(Of Control).ToArray()
                                                         navigator.Last()
                                                         Dim afterLast As Boolean() = pages.Select(Function(p) p.Visible).ToArray()
                                                         navigator.Previous()
                                                         Return {afterLast, pages.Select(Function(p) p.Visible).ToArray()}
                                                     End Function)
            Assert.Equal({False, False, False, True}, shown(0))
            Assert.Equal({False, False, True, False}, shown(1))
            wizard.Invoke(New MethodInvoker(AddressOf wizard.Close))
            ProgramRun.WaitUntil(Function() wizard.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub TaskNameMustBeGivenAndFree()
        AddTask("Nightly", Creator, "/bin/true")
        ProgramRun.Sta(Sub()
                           Dim settings As New TaskSettings With {.Mode = Toggle.Disabled}
                           Dim page As New TaskNameControl(settings)
                           Dim name As TextBox = Find(Of TextBox)(page, "TBName")
                           Dim validator As ErrorProvider = DirectCast(ProgramRun.Field(page, "Validator"), ErrorProvider)
                           DirectCast(page, IWizardPage).Focus()
                           Assert.Equal("WellaLor - Scheduled Shutdown", name.Text)
                           name.Text = "nightly"
                           Assert.False(DirectCast(page, IWizardPage).Save())
                           Assert.Equal(Utilities.Messages(6), validator.GetError(name))
                           name.Text = ""
                           Assert.False(DirectCast(page, IWizardPage).Save())
                           name.Text = "Weekly"
                           Assert.True(DirectCast(page, IWizardPage).Save())
                           Assert.Equal("Weekly", settings.TaskName)
                       End Sub)
    End Sub

    <Fact>
    Public Sub TasksAreListedRunEditedAndDeleted()
        AddTask("Nightly", Creator, "/bin/true")
        AddTask("Other", "Someone else", "/bin/true")
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Assert.Matches("^Nightly\|.*" & Date.Today.AddMinutes(23 * 60 + 59).ToString("t") & "\|before$", Assert.Single(Rows(run)))
            run.Do(Sub(f)
                       Find(Of ListView)(f, "LVTasks").Items(0).Selected = True
                       Find(Of Button)(f, "ButRun").PerformClick()
                   End Sub)
            Assert.Contains(TaskFile("Nightly"), Function(l) l.StartsWith("LastRun="))
            Click(run.Window, "ButEdit")
            Dim editor As Form = Nothing
            ProgramRun.WaitUntil(Function()
                                     editor = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Nightly" AndAlso f.Visible)
                                     Return editor IsNot Nothing
                                 End Function)
            editor.Invoke(Sub()
                              Dim box As TextBox = Find(Of TextBox)(editor, "Settings")
                              box.Text = box.Text.Replace("Comment=before", "Comment=after")
                              editor.Controls.OfType(Of Button).Single().PerformClick()
                          End Sub)
            ProgramRun.WaitUntil(Function() Rows(run)(0).EndsWith("|after"))
            run.Do(Sub(f)
                       Find(Of ListView)(f, "LVTasks").Items(0).Selected = True
                       Find(Of Button)(f, "ButDelete").PerformClick()
                   End Sub)
            Assert.Empty(Rows(run))
        End Using
        Assert.False(File.Exists(Path.Combine(CTaskScheduler.Folder, "Nightly.job")))
        Assert.True(File.Exists(Path.Combine(CTaskScheduler.Folder, "Other.job")))
    End Sub

    <Fact>
    Public Sub ScheduledMessageShowsItsTextUntilClosed()
        Dim args As String() = {"/Message", "/Title:" & Utilities.EncodeUnicodeHex("Nhắc"), "/Content:" & Utilities.EncodeUnicodeHex("Họp lúc 3 giờ"), "/Time:0"}
        Using run As New ProgramRun(Sub() Program.Main(args))
            Dim content As ScheduleOptions = DirectCast(ProgramRun.Field(run.Window, "m_Content"), ScheduleOptions)
            Assert.Equal(Toggle.Enabled, content._mode)
            Assert.Equal("Nhắc", content._title)
            Assert.Equal("Họp lúc 3 giờ", content._password)
            ProgramRun.WaitUntil(Function() Not DirectCast(ProgramRun.Field(run.Window, "_TiShow"), Timer).Enabled)
            Click(run.Window, "ButClose")
            Assert.True(run.WaitForExit())
        End Using
    End Sub

    <Fact>
    Public Sub MessageClosedWhileItSlidesInCloses()
        Dim args As String() = {"/Message", "/Title:" & Utilities.EncodeUnicodeHex("Nhắc"), "/Content:" & Utilities.EncodeUnicodeHex("Họp lúc 3 giờ"), "/Time:0"}
        Using run As New ProgramRun(Sub() Program.Main(args))
            ' The close comes as soon as the window is shown, while TiShow still raises it.
            run.Do(Sub(f) Find(Of Button)(f, "ButClose").PerformClick())
            Assert.True(run.WaitForExit())
        End Using
    End Sub

    <Fact>
    Public Sub ScheduledShutdownWarnsAndOnlyTheRightPasswordCancelsIt()
        Dim args As String() = {"/Shutdown", "/ExitOption:9", "/ShowMessage", "/Title:" & Utilities.EncodeUnicodeHex("Tắt máy"), "/Content:", "/Password:" & Utilities.HashPassword("123"), "/Time:60"}
        Using run As New ProgramRun(Sub() Program.Main(args))
            Dim content As ScheduleOptions = DirectCast(ProgramRun.Field(run.Window, "m_Content"), ScheduleOptions)
            Assert.Equal(Toggle.Disabled, content._mode)
            Assert.Equal(Shell.a.a.ShutdownFlags.Shutdown Or Shell.a.a.ShutdownFlags.PowerOff, content._trigger)
            Assert.Equal("60", run.Get(Function(f) Find(Of Label)(f, "LbTime").Text))
            For Each password As String In {"321", "123"}
                Click(run.Window, "ButClose")
                Dim dialog As PasswordDialog = WaitForm(Of PasswordDialog)()
                dialog.Invoke(Sub()
                                  dialog.Controls.OfType(Of TextBox)().First().Text = password
                                  DirectCast(dialog.AcceptButton, Button).PerformClick()
                              End Sub)
                ProgramRun.WaitUntil(Function() Not dialog.Visible)
                Assert.Equal(password = "123", run.WaitForExit(2))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ShutdownWithoutWarningGoesStraightToTheExitCall()
        ' ExitWindowsEx is not run here: the shutdown privilege is never granted (read through).
        Dim failure As TargetInvocationException = Assert.Throws(Of TargetInvocationException)(Sub() ProgramRun.Sta(Sub() Program.Main(New String() {"/Shutdown", "/ExitOption:1"})))
        Assert.IsType(Of Win32Exception)(failure.InnerException)
        Assert.Empty(Application.OpenForms)
    End Sub

    ''' <summary>
    ''' Opens the monitor, watches the program with a message as the action (ending the program once
    ''' idle if kill is set), and starts.
    ''' </summary>
    Private Shared Function Watch(ByVal run As ProgramRun, ByVal program As Process, Optional ByVal kill As Boolean = False) As ProcessMonitorForm
        Click(run.Window, "ButMonitor")
        Dim monitor As ProcessMonitorForm = WaitForm(Of ProcessMonitorForm)()
        monitor.Invoke(Sub()
                           Find(Of CheckBox)(monitor, "CBKill").Checked = kill
                           Find(Of ListView)(monitor, "LV1").Items.Cast(Of ListViewItem).First(Function(i) CInt(i.Tag) = program.Id).Selected = True
                           ProgramRun.Call(monitor, "LVLst_DoubleClick", monitor, EventArgs.Empty)
                           ' Two idle seconds stand for the shortest idle time the box offers (a minute).
                           Find(Of ListView)(monitor, "LV2").Items(0).Tag._idleLimit = 2
                           monitor.BeginInvoke(New MethodInvoker(Sub() ProgramRun.Call(monitor, "LLbOption_LinkClicked", monitor, EventArgs.Empty)))
                       End Sub)
        Dim options As MonitorOptionsForm = WaitForm(Of MonitorOptionsForm)()
        options.Invoke(Sub()
                           Find(Of ComboBox)(options, "CbBType").SelectedIndex = 1
                           Find(Of TextBox)(options, "TBMsgTitle").Text = "Xong"
                           Find(Of CheckBox)(options, "CBsound").Checked = False
                       End Sub)
        ' A click that comes while the dialog is still being shown can go unheard, so OK is clicked
        ' (on the monitor's thread, which the dialog shares) until the monitor has the settings.
        Dim ok As Button = DirectCast(options.Controls(1), Button)
        ProgramRun.WaitUntil(Function()
                                 monitor.Invoke(New MethodInvoker(AddressOf ok.PerformClick))
                                 Return CBool(ProgramRun.Field(monitor, "IsExist"))
                             End Function)
        monitor.Invoke(Sub() Find(Of Button)(monitor, "ButStart").PerformClick())
        Return monitor
    End Function

    <Fact>
    Public Sub MonitorActsWhenTheWatchedProgramsGoIdle()
        Dim sleeper As Process = Process.Start("sleep", "60")
        Try
            Using run As New ProgramRun(Sub() Program.Main(New String() {}))
                Dim monitor As ProcessMonitorForm = Watch(run, sleeper)
                Dim notifier As NotifierForm = WaitForm(Of NotifierForm)()
                Assert.Equal("Xong", DirectCast(ProgramRun.Field(notifier, "m_Content"), ScheduleOptions)._title)
                Assert.Equal(0, monitor.Invoke(Function() Find(Of ListView)(monitor, "LV2").Items.Count))
                notifier.Invoke(New MethodInvoker(AddressOf notifier.Close))
                monitor.Invoke(New MethodInvoker(AddressOf monitor.Close))
            End Using
        Finally
            sleeper.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub MonitorStoppedDuringAKillEndsTheIdleProgramAfterTheRestart()
        ' A program that does not close when asked (here SIGTERM), so each kill waits before it ends it.
        Dim sleeper As Process = Process.Start("sh", "-c ""trap '' TERM; exec sleep 60""")
        Try
            Using run As New ProgramRun(Sub() Program.Main(New String() {}))
                Dim monitor As ProcessMonitorForm = Watch(run, sleeper, True)
                ProgramRun.WaitUntil(Function() CBool(monitor.Invoke(Function() Find(Of ListView)(monitor, "LV2").Items(0).Tag._killRequested)))
                ' Stopped while the kill waits for the program to close, then started again.
                monitor.Invoke(Sub()
                                   Find(Of Button)(monitor, "ButStop").PerformClick()
                                   Find(Of Button)(monitor, "ButStart").PerformClick()
                               End Sub)
                ' The new kill waits its 20 seconds for the program to close, then ends it.
                ProgramRun.WaitUntil(Function() sleeper.HasExited, 40)
                monitor.Invoke(New MethodInvoker(AddressOf monitor.Close))
            End Using
        Finally
            If Not sleeper.HasExited Then sleeper.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub MonitorKeepsWatchingABusyProgramPastTheIdleTime()
        Dim busy As Process = Process.Start("sh", "-c ""while :; do :; done""")
        Try
            Using run As New ProgramRun(Sub() Program.Main(New String() {}))
                Dim monitor As ProcessMonitorForm = Watch(run, busy)
                Threading.Thread.Sleep(4000)
                ' Past the two idle seconds, still listed with its load, and no action has run.
                Assert.Equal(1, monitor.Invoke(Function() Find(Of ListView)(monitor, "LV2").Items.Count))
                Assert.NotEqual("0", monitor.Invoke(Function() Find(Of ListView)(monitor, "LV2").Items(0).SubItems(1).Text))
                monitor.Invoke(New MethodInvoker(AddressOf monitor.Close))
            End Using
        Finally
            busy.Kill()
        End Try
    End Sub
End Class
