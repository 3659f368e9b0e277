Imports System.IO
Imports Microsoft.Win32
Imports App
Imports App.Controls
Imports TestKit

''' <summary>
''' The tray icon manager's jobs from App.Program.Main, on the stand-in's notification area: its
''' icons are the lines of $HOME/.winapi-tray, and what is posted to their owners is added to
''' $HOME/.winapi-messages.
''' </summary>
Public Class TrayIconManagerTests
    Implements IDisposable

    Private Const KeyPath As String = "Software\SampleVendor\WellaLor\TrayIconManager"
    Private Shared ReadOnly TrayFile As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".winapi-tray")
    Private Shared ReadOnly MessageFile As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".winapi-messages")
    Private Const Volume As String = "101" & vbTab & "0" & vbTab & "Volume" & vbTab & "/usr/bin/volume" & vbTab & "VolumeWnd" & vbTab & "Mixer"
    Private Const Battery As String = "102" & vbTab & "0" & vbTab & "battery" & vbTab & "/opt/z/Battery.exe" & vbTab & "PowerWnd" & vbTab & "Power"
    Private Const Network As String = "103" & vbTab & "1" & vbTab & "Network" & vbTab & "/usr/bin/applet" & vbTab & "NetWnd" & vbTab & "Net"

    Public Sub New()
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
        File.Delete(MessageFile)
        SetTray(Volume, Battery, Network)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    ''' <summary>
    ''' Replaces the tray's icons at once (by a rename, as the stand-in writes it).
    ''' </summary>
    Private Shared Sub SetTray(ByVal ParamArray lines As String())
        File.WriteAllLines(TrayFile & ".test", lines)
        If File.Exists(TrayFile) Then File.Replace(TrayFile & ".test", TrayFile, Nothing) Else File.Move(TrayFile & ".test", TrayFile)
    End Sub

    Private Shared Function Start() As ProgramRun
        Return New ProgramRun(Sub() App.Program.Main(New String() {}))
    End Function

    Private Shared Function Grid(ByVal f As Form) As DataGridView
        Return DirectCast(ProgramRun.Field(f, "_DGV"), DataGridView)
    End Function

    Private Shared Function Item(ByVal f As Form, ByVal name As String) As ToolStripItem
        Return DirectCast(ProgramRun.Field(f, "_" & name), ToolStripItem)
    End Function

    Private Shared Function PopUp(ByVal f As Form) As ToolStrip
        Return DirectCast(ProgramRun.Field(f, "m_MyContextMenu"), TrayMenuDropDown).MenuStrip
    End Function

    ''' <summary>
    ''' Each row as "tip hide visible", in the grid's order.
    ''' </summary>
    Private Shared Function Rows(ByVal run As ProgramRun) As String
        Return run.Get(Function(f) String.Join(", ", Grid(f).Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells(3).Value, r.Cells(0).Value, r.Cells(1).Value))))
    End Function

    ''' <summary>
    ''' The tray's icons as "window hidden", in its order.
    ''' </summary>
    Private Shared Function Tray() As String
        Return String.Join(", ", File.ReadAllLines(TrayFile).Select(Function(l) l.Split(vbTab(0))(0) & " " & l.Split(vbTab(0))(1)))
    End Function

    Private Shared Sub ClickCell(ByVal run As ProgramRun, ByVal column As Integer, ByVal row As Integer)
        run.Do(Sub(f) ProgramRun.Call(f, "DGV_CellContentClick", Grid(f), New DataGridViewCellEventArgs(column, row)))
    End Sub

    ''' <summary>
    ''' Clicks the item without waiting, for a click that opens a modal dialog.
    ''' </summary>
    Private Shared Sub ClickLater(ByVal run As ProgramRun, ByVal name As String)
        run.Window.BeginInvoke(New MethodInvoker(AddressOf Item(run.Window, name).PerformClick))
    End Sub

    Private Shared Function Dialog(Of T As Form)() As T
        ProgramRun.WaitUntil(Function() Application.OpenForms.OfType(Of T).Any(Function(d) d.Visible))
        Return Application.OpenForms.OfType(Of T).First(Function(d) d.Visible)
    End Function

    Private Shared Sub TypePassword(ByVal text As String)
        Dim d As c.f.PasswordForm = Dialog(Of c.f.PasswordForm)()
        d.Invoke(Sub()
                     d.PasswordBox.Text = text
                     DirectCast(d.AcceptButton, Button).PerformClick()
                 End Sub)
    End Sub

    Private Shared Sub SetOptions(ByVal run As ProgramRun, ByVal change As Action(Of Form))
        ClickLater(run, "TSBOptions")
        Dim d As SettingsForm = Dialog(Of SettingsForm)()
        d.Invoke(Sub()
                     change(d)
                     DirectCast(d.AcceptButton, Button).PerformClick()
                 End Sub)
        ProgramRun.WaitUntil(Function() Not d.Visible)
    End Sub

    <Fact>
    Public Sub ListsTheIconsWithTheirOwnersAndFollowsTheTray()
        Using run As ProgramRun = Start()
            Assert.Equal("Volume False True, battery False True, Network False False", Rows(run))
            Assert.Equal("/opt/z/Battery.exe PowerWnd Power", run.Get(Function(f) String.Join(" ", Grid(f).Rows(1).Cells.Cast(Of DataGridViewCell).Skip(4).Select(Function(c) c.Value))))
            Assert.Equal({"Network"}, run.Get(Function(f) PopUp(f).Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray()))
            SetTray(Volume, Network.Replace("Network", "Wi-Fi").Replace(vbTab & "1" & vbTab, vbTab & "0" & vbTab))
            ProgramRun.WaitUntil(Function() Rows(run) = "Volume False True, Wi-Fi False True")
            Assert.Equal(0, run.Get(Function(f) PopUp(f).Items.Count))
        End Using
    End Sub

    <Fact>
    Public Sub HidesAnIconNowAndShowsItAgain()
        Using run As ProgramRun = Start()
            ClickCell(run, 1, 0)
            ProgramRun.WaitUntil(Function() Rows(run).StartsWith("Volume False False"))
            Assert.Equal("101 1, 102 0, 103 1", Tray())
            Assert.Equal({"Network", "Volume"}, run.Get(Function(f) PopUp(f).Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray()))
            ClickCell(run, 1, 2)
            ProgramRun.WaitUntil(Function() Rows(run) = "Volume False False, battery False True, Network False True")
            Assert.Equal("101 1, 102 0, 103 0", Tray())
        End Using
    End Sub

    <Fact>
    Public Sub AlwaysHiddenIconsAreSavedAndHiddenAgainAtTheNextStart()
        Using run As ProgramRun = Start()
            ClickCell(run, 0, 1)
            ProgramRun.WaitUntil(Function() Rows(run) = "Volume False True, battery True False, Network False False")
            run.Do(Sub(f) Item(f, "TSMIExit").PerformClick())
            Assert.True(run.WaitForExit())
        End Using
        Using saved As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath & "\HiddenItems")
            Assert.Equal({"000"}, saved.GetSubKeyNames())
            Assert.Equal("/opt/z/Battery.exe", saved.OpenSubKey("000").GetValue("Program"))
        End Using
        ' The battery's program is not running: it stays saved.
        SetTray(Volume)
        Using run As ProgramRun = Start()
            Assert.Equal("Volume False True", Rows(run))
        End Using
        SetTray(Volume, Battery, Network.Replace(vbTab & "1" & vbTab, vbTab & "0" & vbTab))
        Using run As ProgramRun = Start()
            ProgramRun.WaitUntil(Function() Rows(run) = "Volume False True, battery True False, Network False True")
            Assert.Equal("101 0, 102 1, 103 0", Tray())
            ClickCell(run, 0, 1)
            run.Do(Sub(f) Item(f, "TSMIExit").PerformClick())
            Assert.True(run.WaitForExit())
        End Using
        Using saved As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath & "\HiddenItems")
            Assert.Empty(saved.GetSubKeyNames())
        End Using
    End Sub

    <Fact>
    Public Sub ClicksGoToTheIconsOwner()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Grid(f).CurrentCell = Grid(f).Rows(2).Cells(3)
                       Item(f, "TSBLeftClick").PerformClick()
                       Item(f, "TSBRightClick").PerformClick()
                       Item(f, "TSBDoubleClick").PerformClick()
                       ' The button of the hidden icon in the tray pop-up.
                       Dim button As ToolStripItem = PopUp(f).Items(0)
                       ProgramRun.Call(f, "tsb_MouseDown", button, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                       ProgramRun.Call(f, "tsb_MouseUp", button, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                   End Sub)
        End Using
        ' The icon's callback message (WM_USER+1), its id, then the mouse message.
        Assert.Equal({"513", "514", "516", "517", "513", "514", "515", "514", "516", "517"}, File.ReadAllLines(MessageFile).Select(Function(l) l.Replace("103 1025 1 ", "")).ToArray())
    End Sub

    <Fact>
    Public Sub MovesAnIconLeftAndRight()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Grid(f).CurrentCell = Grid(f).Rows(1).Cells(3)
                       Item(f, "TSBMoveLeft").PerformClick()
                   End Sub)
            ProgramRun.WaitUntil(Function() Rows(run).StartsWith("battery"))
            Assert.Equal("102 0, 101 0, 103 1", Tray())
            run.Do(Sub(f) Item(f, "TSBMoveRight").PerformClick())
            ProgramRun.WaitUntil(Function() Rows(run).StartsWith("Volume"))
            run.Do(Sub(f) Item(f, "TSBMoveRight").PerformClick())
            ProgramRun.WaitUntil(Function() Rows(run).EndsWith("battery False True"))
            Assert.Equal("101 0, 103 1, 102 0", Tray())
        End Using
    End Sub

    ''' <summary>
    ''' By tip without case; by the program's file name, without folder or extension; reversed.
    ''' </summary>
    <Fact>
    Public Sub SortsByTipOrProgramAndReversed()
        Using run As ProgramRun = Start()
            run.Do(Sub(f) Item(f, "TSMISortByTip").PerformClick())
            ProgramRun.WaitUntil(Function() Rows(run).StartsWith("battery False True, Network"))
            Assert.Equal("102 0, 103 1, 101 0", Tray())
            run.Do(Sub(f) Item(f, "TSMISortByProgram").PerformClick())
            ProgramRun.WaitUntil(Function() Rows(run).StartsWith("Network False False, battery"))
            Assert.Equal("103 1, 102 0, 101 0", Tray())
            run.Do(Sub(f)
                       DirectCast(Item(f, "TSMIReverse"), ToolStripMenuItem).Checked = True
                       Item(f, "TSMISortByTip").PerformClick()
                   End Sub)
            ProgramRun.WaitUntil(Function() Rows(run).StartsWith("Volume False True, Network"))
            Assert.Equal("101 0, 103 1, 102 0", Tray())
        End Using
    End Sub

    <Fact>
    Public Sub TheHotKeyPressedInTheOptionsShowsTheWindowAndIsKeptForTheNextStart()
        Dim hotKey As New HotKeyCombination(Shell.a.a.HotKeyModifiers.Ctrl, Keys.F9)
        Using run As ProgramRun = Start()
            SetOptions(run, Sub(d)
                                DirectCast(ProgramRun.Field(d, "CBHotKey"), CheckBox).Checked = True
                                Dim selector As HotKeySelector = DirectCast(ProgramRun.Field(d, "HKS"), HotKeySelector)
                                selector.Accept(New HotKeyCombination(Shell.a.a.HotKeyModifiers.Ctrl, Keys.F2))
                                ' F9 pressed in the key box: Mono hands its X key code (75) on in bits 16-23.
                                Dim box As TextBox = selector.Controls.OfType(Of TextBox)().Single()
                                box.PreProcessMessage(Message.Create(box.Handle, &H100, New IntPtr(Keys.F9), New IntPtr(&H4B0001)))
                                Assert.Equal("F9", box.Text)
                            End Sub)
            run.Do(Sub(f)
                       Item(f, "TSMIMainForm").PerformClick()
                       Assert.False(f.Visible)
                       Dim hotKeys As HotKeyRegistry = DirectCast(ProgramRun.Field(f, "m_HotKeyClass"), HotKeyRegistry)
                       Dim id As Integer = CInt(ProgramRun.Field(f, "m_HotKeyID"))
                       Assert.Equal(hotKey.Value, hotKeys.GetHotKey(id).Value)
                       ' Windows posts WM_HOTKEY with the key's id when the keys are pressed.
                       ProgramRun.Call(hotKeys, "WndProc", Message.Create(hotKeys.Handle, &H312, New IntPtr(id), IntPtr.Zero))
                       Assert.True(f.Visible)
                   End Sub)
        End Using
        Using run As ProgramRun = Start()
            Assert.Equal(hotKey.Value, run.Get(Function(f) DirectCast(ProgramRun.Field(f, "m_HotKeyClass"), HotKeyRegistry).GetHotKey(CInt(ProgramRun.Field(f, "m_HotKeyID"))).Value))
        End Using
    End Sub

    ''' <summary>
    ''' Turns protection on with the password "secret", then hides the window from the tray.
    ''' </summary>
    Private Shared Sub ProtectAndHide(ByVal run As ProgramRun)
        SetOptions(run, Sub(d)
                            DirectCast(ProgramRun.Field(d, "CBProtect"), CheckBox).Checked = True
                            DirectCast(ProgramRun.Field(d, "TBPassword"), TextBox).Text = "secret"
                        End Sub)
        run.Do(Sub(f) Item(f, "TSMIMainForm").PerformClick())
    End Sub

    <Fact>
    Public Sub ALaterStartShowsTheHiddenWindowBehindItsPassword()
        Using run As ProgramRun = Start()
            ProtectAndHide(run)
            Using later As Process = Process.Start(New ProcessStartInfo("mono", """" & GetType(App.Program).Assembly.Location & """") With {.UseShellExecute = False})
                Assert.True(later.WaitForExit(20000))
            End Using
            TypePassword("secret")
            ProgramRun.WaitUntil(Function() run.Get(Function(f) f.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub TrayShowsAndHidesTheWindowAndPopsUpTheHiddenIcons()
        Using run As ProgramRun = Start()
            run.Do(Sub(f)
                       Item(f, "TSMIMainForm").PerformClick()
                       Assert.False(f.Visible)
                       Item(f, "TSMIMainForm").PerformClick()
                       Assert.True(f.Visible)
                       ProgramRun.Call(f, "NIC_MouseClick", f, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                       Assert.True(PopUp(f).Visible)
                       Assert.Equal("Network", PopUp(f).Items(0).Text)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ProtectionAsksThePasswordToShowAndToExit()
        Using run As ProgramRun = Start()
            ProtectAndHide(run)
            ClickLater(run, "TSMIMainForm")
            TypePassword("wrong")
            ClickLater(run, "TSMIExit")
            TypePassword("")
            Assert.False(run.WaitForExit(1))
            Assert.False(run.Get(Function(f) f.Visible))
            ClickLater(run, "TSMIExit")
            TypePassword("secret")
            Assert.True(run.WaitForExit())
        End Using
        Assert.Equal("True", Registry.CurrentUser.OpenSubKey(KeyPath).GetValue("Protect"))
    End Sub
End Class
