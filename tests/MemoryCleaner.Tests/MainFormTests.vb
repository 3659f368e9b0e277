Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32
Imports App.Controls
Imports TestKit
Imports Timer = System.Windows.Forms.Timer

''' <summary>
''' The memory cleaner's jobs, each from ApplicationLauncher.Main with fresh settings. Clearing
''' is set to 4 MB so that a test does not fill the machine's memory.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    Private Const KeyPath As String = "Software\SampleVendor\WellaLor\MemoryCleaner"
    Private Const RunPath As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run"
    Private Const RunName As String = "WellaLor - Clear Memory"
    Private Const Done As String = "Xong rồi"

    Public Sub New()
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Private Shared Function Start() As ProgramRun
        Return New ProgramRun(Sub() ApplicationLauncher.Main(New String() {}))
    End Function

    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return DirectCast(f.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Status(ByVal run As ProgramRun) As String
        Return run.Get(Function(f) If(DirectCast(ProgramRun.Field(f, "_TSL"), ToolStripLabel).Text, ""))
    End Function

    ''' <summary>
    ''' Options as a user sets them on the Options tab, then OK.
    ''' </summary>
    Private Shared Sub SetOptions(ByVal run As ProgramRun, ByVal change As Action(Of Form))
        run.Do(Sub(f)
                   Find(Of TabControl)(f, "TC").SelectedIndex = 1
                   Find(Of NumericUpDown)(f, "NUDIncreaseTo").Value = 4
                   change(f)
                   Find(Of Button)(f, "ButOK").PerformClick()
               End Sub)
    End Sub

    ''' <summary>
    ''' Waits for the clearing thread that the last click, tick or key started.
    ''' </summary>
    Private Shared Sub WaitForClearing(ByVal run As ProgramRun)
        Dim worker As Thread = run.Get(Function(f) DirectCast(ProgramRun.Field(f, "t"), Thread))
        Assert.True(worker.Join(20000))
    End Sub

    <Fact>
    Public Sub WindowShowsTheMachinesMemoryAndGraphsIt()
        Dim line As String = IO.File.ReadAllLines("/proc/meminfo").First(Function(l) l.StartsWith("MemTotal:"))
        Dim totalKb As Long = (CLng(line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)(1)) \ 4) * 4
        Using run As ProgramRun = Start()
            ProgramRun.WaitUntil(Function() run.Get(Function(f) Find(Of Label)(f, "LPhysical2").Text).StartsWith(totalKb & " KB"))
            Dim graph As GraphControl = run.Get(Function(f) Find(Of GraphControl)(f, "TrackingControl"))
            Assert.True(CInt(ProgramRun.Field(graph, "NextValueIndex")) > 0)
            Assert.Contains(" KB (", run.Get(Function(f) Find(Of Label)(f, "LPageFile2").Text))
        End Using
    End Sub

    <Fact>
    Public Sub GraphDrawsHighReadingsNearTheTopEdge()
        ProgramRun.Sta(Sub()
                           Using graph As New GraphControl With {.Size = New Size(40, 40)}, image As New Bitmap(40, 40)
                               For i As Integer = 1 To 10
                                   graph.AddSample(80)
                               Next
                               Using g As Graphics = Graphics.FromImage(image)
                                   ProgramRun.Call(graph, "OnPaint", New PaintEventArgs(g, graph.ClientRectangle))
                               End Using
                               ' 80 of 0 to 100 lies 8 pixels below the top; the grid is darker than the line.
                               Dim lineRows As Integer() = Enumerable.Range(0, 40).Where(Function(y) image.GetPixel(33, y).G > 200).ToArray()
                               Assert.NotEmpty(lineRows)
                               Assert.All(lineRows, Sub(y) Assert.InRange(y, 6, 10))
                           End Using
                       End Sub)
    End Sub

    <Fact>
    Public Sub TrayIconShowsTheUsedPercentOrTheProgramIcon()
        Using run As ProgramRun = Start()
            SetOptions(run, Sub(f) Find(Of ComboBox)(f, "CbBIcon").SelectedIndex = 2)
            run.Do(Sub(f)
                       ProgramRun.Call(f, "CheckTimer_Tick", f, EventArgs.Empty)
                       Dim icon As Icon = DirectCast(ProgramRun.Field(f, "_AppNotifyIcon"), NotifyIcon).Icon
                       Assert.Contains(icon, DirectCast(ProgramRun.Field(f, "icons"), Icon()))
                   End Sub)
            SetOptions(run, Sub(f) Find(Of ComboBox)(f, "CbBIcon").SelectedIndex = 0)
            run.Do(Sub(f) Assert.Same(f.Icon, DirectCast(ProgramRun.Field(f, "_AppNotifyIcon"), NotifyIcon).Icon))
        End Using
    End Sub

    <Fact>
    Public Sub ClearNowFillsAndFreesMemory()
        Using run As ProgramRun = Start()
            SetOptions(run, Sub(f) Find(Of CheckBox)(f, "CBAutoClearWhenCpuIs").Checked = False)
            run.Do(Sub(f)
                       Find(Of TabControl)(f, "TC").SelectedIndex = 0
                       Find(Of Button)(f, "ButClearNow").PerformClick()
                   End Sub)
            WaitForClearing(run)
            Assert.Equal(Done, Status(run))
        End Using
    End Sub

    <Fact>
    Public Sub HotKeyClearsWithTheChosenModesAndPasses()
        Dim keys As New HotKeyCombination(Shell.a.a.HotKeyModifiers.Ctrl, Windows.Forms.Keys.F9)
        Using run As ProgramRun = Start()
            SetOptions(run, Sub(f)
                                Find(Of CheckBox)(f, "CBAutoClearWhenCpuIs").Checked = False
                                Find(Of CheckBox)(f, "CBClearCache").Checked = True
                                Find(Of CheckBox)(f, "CBTrimWS").Checked = True
                                Find(Of NumericUpDown)(f, "NUDpass").Value = 2
                                Find(Of CheckBox)(f, "CBHotKey").Checked = True
                                Find(Of HotKeySelector)(f, "TBHotKey").Accept(keys)
                            End Sub)
            run.Do(Sub(f)
                       Dim monitor As TrayMonitor = DirectCast(ProgramRun.Field(f, "__GetHotKeyModifiersReturn"), TrayMonitor)
                       Dim id As Integer = CInt(ProgramRun.Field(f, "hotkeyID"))
                       Assert.Equal(keys.Value, monitor.GetHotKey(id).Value)
                       ' Windows posts WM_HOTKEY with the id when the keys are pressed.
                       ProgramRun.Call(monitor, "WndProc", Message.Create(monitor.Handle, &H312, New IntPtr(id), IntPtr.Zero))
                   End Sub)
            WaitForClearing(run)
            Assert.Equal(Done, Status(run))
        End Using
    End Sub

    <Fact>
    Public Sub AutoClearRunsBelowTheLevelAndWaitsWhileTheCpuIsBusy()
        Using run As ProgramRun = Start()
            SetOptions(run, Sub(f)
                                Find(Of CheckBox)(f, "CBAutoClearAt").Checked = True
                                Find(Of NumericUpDown)(f, "NUDAutoClearAt").Value = 1
                                Find(Of NumericUpDown)(f, "NUDCheckInterval").Value = 3
                                Find(Of CheckBox)(f, "CBAutoClearWhenCpuIs").Checked = False
                            End Sub)
            Dim checkRam As Timer = run.Get(Function(f) DirectCast(ProgramRun.Field(f, "_CheckRAM"), Timer))
            Dim tick As Action(Of Form) = Sub(f) ProgramRun.Call(f, "CheckRamUsingTimer", checkRam, EventArgs.Empty)
            Assert.True(checkRam.Enabled)

            ' More than 1 MB free: nothing is cleared, and a 60 s retry goes back to the interval.
            run.Do(Sub(f) checkRam.Interval = 60000)
            run.Do(tick)
            Assert.Equal("", Status(run))
            Assert.Equal(3 * 60000, checkRam.Interval)

            ' Below the level: cleared at once.
            run.Do(Sub(f) f.GetType().GetField("AutoClearAt", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, Integer.MaxValue))
            run.Do(tick)
            WaitForClearing(run)
            Assert.Equal(Done, Status(run))
            Assert.Equal(3 * 60000, checkRam.Interval)

            ' Below the level with the CPU above its limit (0%, one core kept busy): not cleared,
            ' checked again in 60 s.
            SetOptions(run, Sub(f)
                                DirectCast(ProgramRun.Field(f, "_TSL"), ToolStripLabel).Text = ""
                                Find(Of CheckBox)(f, "CBAutoClearWhenCpuIs").Checked = True
                                Find(Of NumericUpDown)(f, "NUDAutoClearWhenCpuIs").Value = 0
                            End Sub)
            run.Do(Sub(f) f.GetType().GetField("AutoClearAt", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, Integer.MaxValue))
            Dim busy As Boolean = True
            Dim spinner As New Thread(Sub()
                                          Do While busy
                                          Loop
                                      End Sub)
            spinner.Start()
            Try
                run.Do(tick)
                WaitForClearing(run)
            Finally
                busy = False
            End Try
            Assert.Equal("", Status(run))
            Assert.Equal(60000, checkRam.Interval)
        End Using
    End Sub

    <Fact>
    Public Sub OptionsAreSavedAndRestored()
        Using run As ProgramRun = Start()
            SetOptions(run, Sub(f)
                                Find(Of CheckBox)(f, "CBAutoClearAt").Checked = True
                                Find(Of NumericUpDown)(f, "NUDAutoClearAt").Value = 100
                                Find(Of NumericUpDown)(f, "NUDAutoClearWhenCpuIs").Value = 30
                                Find(Of NumericUpDown)(f, "NUDCheckInterval").Value = 5
                                Find(Of NumericUpDown)(f, "NUDpass").Value = 3
                                Find(Of CheckBox)(f, "CBTrimWS").Checked = True
                                Find(Of NumericUpDown)(f, "NUDRefreshInterval").Value = 20
                                Find(Of ComboBox)(f, "CbBIcon").SelectedIndex = 1
                                Find(Of ComponentFactory.Krypton.Toolkit.KryptonColorButton)(f, "KClB1").SelectedColor = Color.Green
                            End Sub)
        End Using
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath)
        Assert.Equal(New Object() {100, 4, 30, 5, 3, 5, 20, 1}, New String() {"ClearAt", "ClearTo", "CPUUsage", "CheckInterval", "Pass", "ClearMode", "RefreshInterval", "NotifyIcon"}.Select(Function(n) key.GetValue(n)).ToArray())
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Assert.True(Find(Of CheckBox)(f, "CBAutoClearAt").Checked)
                       Assert.Equal(100D, Find(Of NumericUpDown)(f, "NUDAutoClearAt").Value)
                       Assert.Equal(3D, Find(Of NumericUpDown)(f, "NUDpass").Value)
                       Assert.True(Find(Of CheckBox)(f, "CBTrimWS").Checked)
                       Assert.Equal(1, Find(Of ComboBox)(f, "CbBIcon").SelectedIndex)
                       Assert.Equal(Color.Green.ToArgb(), Find(Of ComponentFactory.Krypton.Toolkit.KryptonColorButton)(f, "KClB1").SelectedColor.ToArgb())
                       Assert.Equal(5 * 60000, DirectCast(ProgramRun.Field(f, "_CheckRAM"), Timer).Interval)
                       Assert.Equal(2000, DirectCast(ProgramRun.Field(f, "_CheckTimer"), Timer).Interval)
                       ' Cancel puts back what was saved.
                       Find(Of TabControl)(f, "TC").SelectedIndex = 1
                       Find(Of NumericUpDown)(f, "NUDpass").Value = 5
                       Find(Of Button)(f, "ButCancel").PerformClick()
                       Assert.Equal(3D, Find(Of NumericUpDown)(f, "NUDpass").Value)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub RunAtLogonWritesAndRemovesTheRunValue()
        Using run As ProgramRun = Start()
            SetOptions(run, Sub(f) Find(Of CheckBox)(f, "CBStartup").Checked = True)
        End Using
        Assert.Equal("""" & Environment.GetCommandLineArgs()(0) & """ /Startup", Registry.GetValue(RunPath, RunName, Nothing))
        Using run As ProgramRun = Start()
            Assert.True(run.Get(Function(f) Find(Of CheckBox)(f, "CBStartup").Checked))
            SetOptions(run, Sub(f) Find(Of CheckBox)(f, "CBStartup").Checked = False)
        End Using
        Assert.Null(Registry.GetValue(RunPath, RunName, Nothing))
    End Sub

    <Fact>
    Public Sub MinimizeHidesToTheTrayAndTheMenuRestoresAndExits()
        Using run As ProgramRun = Start()
            SetOptions(run, Sub(f) Find(Of CheckBox)(f, "CBAutoClearAt").Checked = True)
            Dim checkRam As Timer = run.Get(Function(f) DirectCast(ProgramRun.Field(f, "_CheckRAM"), Timer))
            Dim minimize As Action(Of Form) = Sub(f) ProgramRun.Call(f, "WndProc", Message.Create(f.Handle, &H112, New IntPtr(&HF020), IntPtr.Zero))
            run.Do(minimize)
            Assert.False(run.Get(Function(f) f.Visible))
            ' Auto-clear pauses while the window is open and resumes when it is hidden again.
            run.Do(Sub(f) DirectCast(ProgramRun.Field(f, "_MIOpen"), ToolStripMenuItem).PerformClick())
            Assert.True(run.Get(Function(f) f.Visible AndAlso Not checkRam.Enabled))
            run.Do(minimize)
            Assert.True(run.Get(Function(f) checkRam.Enabled))
            run.Do(Sub(f) DirectCast(ProgramRun.Field(f, "_MIOpen"), ToolStripMenuItem).PerformClick())
            run.Do(Sub(f) DirectCast(ProgramRun.Field(f, "_MIExit"), ToolStripMenuItem).PerformClick())
            Assert.True(run.WaitForExit())
        End Using
    End Sub
End Class
