' Runs a tray-resident memory cleaner: the form shows physical and page-file usage and frees RAM
' on request, by hotkey, or when free memory falls below a threshold. Settings are registry
' values. GetAutoClearParam reads them into fields, LoadSettings2TrackingControl copies them into
' the option controls, the OK button reads them back, SaveAutoClearParam writes them, and
' ByAutomatically applies them to the timers, the hotkey and the tray icons. CheckTimer refreshes
' the readouts, the graph and the tray icon, while CheckRAM runs the low-memory check. Clearing
' runs on one background thread at a time and can wait on an averaged CPU reading.
Imports System.Threading
Imports ComponentFactory.Krypton.Toolkit

Partial Friend NotInheritable Class MainForm
    Implements IMenuVisitor

    Const KB As Integer = 1024
    ''' <summary>
    ''' 1024 * 1024 = 1048576 bytes; used to turn byte counts from MemoryStatus into whole megabytes
    ''' with integer division.
    ''' </summary>
    Const MB As Integer = KB * KB
    ''' <summary>
    ''' Share of installed RAM used as the default auto-clear threshold; with 8192 MB installed that
    ''' is 1024 MB.
    ''' </summary>
    Const RatioToIncreaseManually As Single = 1 / 8
    ''' <summary>
    ''' Share of installed RAM that caps the auto-clear threshold control; 8192 MB gives a maximum
    ''' of 4096 MB.
    ''' </summary>
    Const RatioToHalt As Single = 1 / 2
    ''' <summary>
    ''' Share of installed RAM used as the default amount to clear; 8192 MB gives 2048 MB.
    ''' </summary>
    Const RatioToCheckAutoClearPass As Single = 1 / 4
    ''' <summary>
    ''' Share of installed RAM that caps the amount-to-clear control; 8192 MB gives a maximum of
    ''' 6144 MB.
    ''' </summary>
    Const RatioTurnOffTimer As Single = 3 / 4
    ''' <summary>
    ''' Format for the physical memory label: total KB, free KB with its percent, then system cache
    ''' KB, separated by blank lines.
    ''' </summary>
    Shared ReadOnly Process1 As String = "{0} KB" & ControlChars.NewLine & _
                                         ControlChars.NewLine & _
                                         "{1} KB ({2}%)" & ControlChars.NewLine & _
                                         ControlChars.NewLine & _
                                         "{3} KB"

    ''' <summary>
    ''' Same as Process1 without the cache line, for the page file.
    ''' </summary>
    Shared ReadOnly Process2 As String = "{0} KB" & ControlChars.NewLine & _
                                         ControlChars.NewLine & _
                                         "{1} KB ({2}%)"

    ''' <summary>
    ''' Read once in the constructor; CheckTimer_Tick divides by it for the free percent.
    ''' </summary>
    Dim PhysicalTotal As Long
    Dim PagedTotal As Long
    ''' <summary>
    ''' Refreshed on every CheckTimer tick and read by the tray tooltip on mouse move.
    ''' </summary>
    Dim PhysicalAvailable As Long
    Dim RAMInMB As Integer
    Dim _AutoClearing As New MemoryStatus()
    Dim _ToolStripLabelText As New CacheCleaner()

    Private Shared _Font As New Font(FontFamily.GenericSansSerif, 8)
    Dim cpuCounter As PerformanceCounter

    ''' <summary>
    ''' Its HotKeyPressed event starts a clear; ByAutomatically registers and unregisters through
    ''' it, and hotkeyID holds the id that Register returned.
    ''' </summary>
    Private WithEvents _GetHotKeyModifiersReturn As New TrayMonitor()

    Dim hotkeyID As Integer

    ''' <summary>
    ''' User-facing texts picked by index: 0 while CPU is measured, 1 CPU busy, 2 clearing progress
    ''' ({0} gets the step count), 3 done, 4 memory below {0} MB, 5 retry notice matching the 60000
    ''' ms interval set when the CPU is busy.
    ''' </summary>
    Dim Toolstriptext() As String = {"Đang kiểm tra % CPU", _
                                     "CPU đang bận", _
                                     "Đang xóa RAM {0} %", _
                                     "Xong rồi", _
                                     "Bộ nhớ ở dưới mức {0} MB", _
                                     "Chương trình sẽ kiểm tra lại RAM và CPU sau 60 giây nữa"}

    ''' <summary>
    ''' The single worker thread; StartThread checks it so that only one clear runs at a time.
    ''' </summary>
    Dim t As Thread

    Dim AutoClear As Boolean
    Dim CheckCPU As Boolean
    Dim hotkeyEnabled As Boolean
    ''' <summary>
    ''' Threshold in MB: CheckRAM starts a clear when free physical memory drops below it.
    ''' </summary>
    Dim AutoClearAt As Integer
    ''' <summary>
    ''' Amount in MB that ClearMemoryManually allocates and then releases.
    ''' </summary>
    Dim ClearTo As Integer
    Dim CPU_Usage As Integer
    ''' <summary>
    ''' In minutes; ByAutomatically and the clear routines multiply it by 60000 for CheckRAM's
    ''' milliseconds.
    ''' </summary>
    Dim CheckInterval As Integer
    Dim ClearPass As Integer
    ''' <summary>
    ''' In tenths of a second; ByAutomatically sets CheckTimer to RefreshInterval * 100 ms, so 10
    ''' gives 1000 ms.
    ''' </summary>
    Dim RefreshInterval As Integer
    Dim ClearMod As ClearModes
    Dim iconMode As TrayIconMode
    Dim Color1 As Color
    Dim Color2 As Color
    Dim Color3 As Color
    Dim hotkey As Integer

    ''' <summary>
    ''' Holds 101 icons, one per percent 0 to 100, filled by MakeIcon.
    ''' </summary>
    Dim icons(0 To 100) As Icon

    ''' <summary>
    ''' Each member's ToString() is the registry value name, so renaming a member orphans its stored
    ''' value.
    ''' </summary>
    Private Enum Setting
        'main
        RAM
        AutoClear
        ClearAt
        ClearTo
        CheckCPU
        CPUUsage
        CheckInterval
        ClearMode
        Pass
        RefreshInterval
        NotifyIcon
        'Colors
        Color1
        Color2
        Color3
        'HotKey
        HotKey
        HotKeyEnable
    End Enum

    <Flags()> _
    Private Enum ClearModes
        Normal = 1
        Cache = 2
        TrimWorkingSet = 4
    End Enum

    ''' <summary>
    ''' The order matches CbBIcon's items, since the selected index is cast straight to this enum
    ''' and back.
    ''' </summary>
    Private Enum TrayIconMode
        AppIcon
        FreeMemory
        UsedMemory
    End Enum

    Public Sub New()
        InitializeComponent()

        ' Localization through FormRegistry runs after the designer has created the controls whose
        ' texts it sets.
        MyBase.Theme = ApplicationLauncher.Application.Theme

        AppNotifyIcon.Icon = Me.Icon
        AppNotifyIcon.Text = Me.Text
        AuxiliaryPanel1.Arrange()
        SettingsPanel1.ApplyTexts()
        ' Chuyển đổi ngôn ngữ theo giá trị đã lưu
        FormRegistry.RegisterStrings(Toolstriptext, "ClearMemory.MainForm.Strings")
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)

        _AutoClearing.Update()
        ' The cache-clear button and menu item are enabled only when SetRAMEnable allows it.
        ButClearCache.Enabled = _ToolStripLabelText.SetRAMEnable()
        MIClrCache.Enabled = _ToolStripLabelText.SetRAMEnable()
        PhysicalTotal = _AutoClearing.PhysicalTotal
        RAMInMB = CInt(PhysicalTotal \ MB)
        PagedTotal = _AutoClearing.PagedTotal
        PhysicalAvailable = _AutoClearing.PhysicalAvailable
        ' The maxima are set before any stored value is loaded into these controls, because
        ' setting a NumericUpDown.Value above its Maximum throws ArgumentOutOfRangeException.
        NUDAutoClearAt.Maximum = CDec(RAMInMB * RatioToHalt)
        NUDIncreaseTo.Maximum = CDec(RAMInMB * RatioTurnOffTimer)
        GetAutoClearParam()
        ' The RAM size saved on the last run; the default 0 makes the first run always take the
        ' branch below.
        Dim CheckRAM1 As Integer = RegistryHelper.GetValue(Of Integer)(ApplicationLauncher.Application.Settings.Key, Setting.RAM.ToString(), 0)

        ' When installed RAM has changed, the stored threshold and clear amount are replaced by
        ' the ratio defaults for the new size. They reach the registry only when the user presses
        ' OK or Defaults; only the new RAM size is saved now.
        If CheckRAM1 <> RAMInMB Then
            AutoClearAt = CInt(RAMInMB * RatioToIncreaseManually)
            ClearTo = CInt(RAMInMB * RatioToCheckAutoClearPass)
            ApplicationLauncher.Application.Settings.Key.SetValue(Setting.RAM.ToString(), RAMInMB)
        End If
        LoadSettings2TrackingControl()
        ByAutomatically()
        CreateProcessInstance()

        ' The timer is started before its handler is attached; ticks are raised on the UI thread,
        ' so none can run before the handler exists.
        CheckTimer.Start()
        AddHandler CheckTimer.Tick, AddressOf CheckTimer_Tick
        AddHandler AppNotifyIcon.MouseMove, AddressOf AppNotifyIcon_MouseMove
    End Sub

    ''' <summary>
    ''' Each read falls back to a default when the value is absent: off, the RAM ratios, Normal
    ''' mode, CPU check on at 50%, 10 minutes, one pass, 10 tenths, app icon, hotkey off, and
    ''' blue/orange/red.
    ''' </summary>
    Private Sub GetAutoClearParam()
        Dim reg As Microsoft.Win32.RegistryKey = ApplicationLauncher.Application.Settings.Key
        AutoClear = RegistryHelper.GetValue(Of Boolean)(reg, Setting.AutoClear.ToString(), False)
        AutoClearAt = RegistryHelper.GetValue(Of Integer)(reg, Setting.ClearAt.ToString(), _
           CInt(RAMInMB * RatioToIncreaseManually))
        ClearTo = RegistryHelper.GetValue(Of Integer)(reg, Setting.ClearTo.ToString(), _
           CInt(RAMInMB * RatioToCheckAutoClearPass))
        ClearMod = CType(RegistryHelper.GetValue(Of Integer)(reg, Setting.ClearMode.ToString(), _
           1), ClearModes)
        CheckCPU = RegistryHelper.GetValue(Of Boolean)(reg, Setting.CheckCPU.ToString(), True)
        CPU_Usage = RegistryHelper.GetValue(Of Integer)(reg, Setting.CPUUsage.ToString(), _
           50)
        CheckInterval = RegistryHelper.GetValue(Of Integer)(reg, Setting.CheckInterval.ToString(), _
           10)
        ClearPass = _
            RegistryHelper.GetValue(Of Integer)(reg, Setting.Pass.ToString(), 1)
        RefreshInterval = RegistryHelper.GetValue(Of Integer)(reg, Setting.RefreshInterval.ToString(), _
           10)
        iconMode = RegistryHelper.GetValue(Of TrayIconMode)(reg, Setting.NotifyIcon.ToString(), TrayIconMode.AppIcon)
        hotkeyEnabled = RegistryHelper.GetValue(Of Boolean)(reg, Setting.HotKeyEnable.ToString(), False)
        hotkey = RegistryHelper.GetValue(Of Integer)(reg, Setting.HotKey.ToString(), 0)

        ' Colors are stored as signed ARGB integers and rebuilt with Color.FromArgb.
        Color1 = Color.FromArgb(RegistryHelper.GetValue(Of Integer)(reg, Setting.Color1.ToString(), Drawing.Color.Blue.ToArgb()))
        Color2 = Color.FromArgb(RegistryHelper.GetValue(Of Integer)(reg, Setting.Color2.ToString(), Drawing.Color.Orange.ToArgb()))
        Color3 = Color.FromArgb(RegistryHelper.GetValue(Of Integer)(reg, Setting.Color3.ToString(), Drawing.Color.Red.ToArgb()))
        reg = Nothing
    End Sub

    ''' <summary>
    ''' Mirrors GetAutoClearParam value for value; enums and colors are written as integers so they
    ''' read back through the same typed getter.
    ''' </summary>
    Private Sub SaveAutoClearParam()
        Dim reg As Microsoft.Win32.RegistryKey = ApplicationLauncher.Application.Settings.Key
        reg.SetValue(Setting.AutoClear.ToString(), AutoClear)
        reg.SetValue(Setting.ClearAt.ToString(), AutoClearAt)
        reg.SetValue(Setting.ClearTo.ToString(), ClearTo)
        reg.SetValue(Setting.ClearMode.ToString(), CInt(ClearMod))
        reg.SetValue(Setting.CheckCPU.ToString(), CheckCPU)
        reg.SetValue(Setting.CPUUsage.ToString(), CPU_Usage)
        reg.SetValue(Setting.CheckInterval.ToString(), CheckInterval)
        reg.SetValue(Setting.Pass.ToString(), ClearPass)
        reg.SetValue(Setting.RefreshInterval.ToString(), RefreshInterval)
        reg.SetValue(Setting.NotifyIcon.ToString(), CInt(iconMode))

        reg.SetValue(Setting.Color1.ToString(), Color1.ToArgb())
        reg.SetValue(Setting.Color2.ToString(), Color2.ToArgb())
        reg.SetValue(Setting.Color3.ToString(), Color3.ToArgb())

        reg.SetValue(Setting.HotKeyEnable.ToString(), hotkeyEnabled)
        reg.SetValue(Setting.HotKey.ToString(), hotkey)
        reg = Nothing

        ' Adds or removes the Run registry entry to match the startup check box.
        IsFormRunsWhenStartUp = CBStartup.Checked
    End Sub

    ''' <summary>
    ''' Needs GetAutoClearParam (or a reset) to have filled the fields first; ClearMod is split into
    ''' its three bits for the three mode check boxes.
    ''' </summary>
    Private Sub LoadSettings2TrackingControl()
        CBAutoClearAt.Checked = AutoClear
        NUDAutoClearAt.Value = AutoClearAt
        NUDIncreaseTo.Value = ClearTo
        CBAutoClearWhenCpuIs.Checked = CheckCPU
        NUDAutoClearWhenCpuIs.Value = CPU_Usage
        NUDCheckInterval.Value = CheckInterval
        NUDpass.Value = ClearPass
        CBClearNomally.Checked = (ClearMod And ClearModes.Normal) <> 0
        CBTrimWS.Checked = (ClearMod And ClearModes.TrimWorkingSet) <> 0
        CBClearCache.Checked = (ClearMod And ClearModes.Cache) <> 0

        CBHotKey.Checked = hotkeyEnabled
        ' The hotkey is stored as a packed integer and rebuilt with HotKeyCombination.FromInt32.
        TBHotKey.Accept(HotKeyCombination.FromInt32(hotkey))

        CBStartup.Checked = IsFormRunsWhenStartUp

        NUDRefreshInterval.Value = RefreshInterval

        CbBIcon.SelectedIndex = CInt(iconMode)

        KClB1.SelectedColor = Color1
        KClB2.SelectedColor = Color2
        KClB3.SelectedColor = Color3
    End Sub

    Private Sub LoadSettingsFromTrackingControl()
        AutoClear = CBAutoClearAt.Checked
        AutoClearAt = CInt(NUDAutoClearAt.Value)
        ClearTo = CInt(NUDIncreaseTo.Value)
        CheckCPU = CBAutoClearWhenCpuIs.Checked
        CPU_Usage = CInt(NUDAutoClearWhenCpuIs.Value)
        CheckInterval = CInt(NUDCheckInterval.Value)
        ClearPass = CInt(NUDpass.Value)

        ' Rebuilt from zero so that unchecked modes drop out; IfNotChecked keeps at least one box
        ' checked, so the result is never 0 from the UI.
        ClearMod = CType(0, ClearModes)
        If CBClearNomally.Checked Then ClearMod = ClearMod Or ClearModes.Normal
        If CBTrimWS.Checked Then ClearMod = ClearMod Or ClearModes.TrimWorkingSet
        If CBClearCache.Checked Then ClearMod = ClearMod Or ClearModes.Cache

        ' An invalid key combination unchecks the box, so the hotkey is saved as disabled.
        If CBHotKey.Checked Then CBHotKey.Checked = TBHotKey.HotKey.IsValid()
        hotkeyEnabled = CBHotKey.Checked
        hotkey = TBHotKey.Value

        RefreshInterval = CInt(NUDRefreshInterval.Value)

        iconMode = CType(CbBIcon.SelectedIndex, TrayIconMode)

        Color1 = KClB1.SelectedColor
        Color2 = KClB2.SelectedColor
        Color3 = KClB3.SelectedColor
    End Sub

    ''' <summary>
    ''' Applies the current fields; it is called at startup, after OK or Defaults, and when the
    ''' window is minimized to the tray.
    ''' </summary>
    Private Sub ByAutomatically()
        If AutoClear Then
            ' Minutes to milliseconds: the default 10 gives 600000 ms.
            CheckRAM.Interval = CheckInterval * 1000 * 60
            CheckRAM.Start()
        Else
            CheckRAM.Stop()
        End If

        Dim registered As HotKeyCombination
        If hotkeyEnabled Then
            ' Asks for whatever is registered under the current id. If nothing is, the key from
            ' the text box is registered; if it differs from the saved one, the old registration
            ' is replaced.
            registered = _GetHotKeyModifiersReturn.GetHotKey(hotkeyID)
            If HotKeyCombination.AreEqual(registered, CType(HotKeyCombination.None, HotKeyCombination)) Then
                hotkeyID = _GetHotKeyModifiersReturn.Register(TBHotKey.HotKey)
            ElseIf HotKeyCombination.AreDifferent(registered, HotKeyCombination.FromInt32(hotkey)) Then
                _GetHotKeyModifiersReturn.Unregister(hotkeyID)
                hotkeyID = _GetHotKeyModifiersReturn.Register(TBHotKey.HotKey)
            End If
        Else
            _GetHotKeyModifiersReturn.Unregister(hotkeyID)
        End If

        CheckTimer.Interval = RefreshInterval * 100

        If iconMode = TrayIconMode.AppIcon Then
            AppNotifyIcon.Icon = Me.Icon
        Else
            ' Fills the icon table in three color bands by displayed number: 26 to 100, 13 to 25,
            ' and 0 to 12.
            MakeIcon(26, 100, Color1)
            MakeIcon(13, 25, Color2)
            MakeIcon(0, 12, Color3)
        End If
    End Sub

    ' Phần liên quan tới UI
    Private Property IsFormRunsWhenStartUp() As Boolean
        Get
            ' True only when the Run entry holds this executable's quoted path followed by
            ' /Startup, compared case-insensitively; an entry for another path reads as false.
            Return String.Compare(RegistryHelper.GetValueOrDefault(Of String)("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", _
              "WellaLor - Clear Memory", ""), _
             String.Concat("""", Environment.GetCommandLineArgs()(0), """ /Startup"), True) = 0
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", _
                                                  "WellaLor - Clear Memory", _
                                                  """" & Environment.GetCommandLineArgs()(0) & """ /Startup")
            Else
                RegistryHelper.DeleteValues("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", New String() {"WellaLor - Clear Memory"})
            End If
        End Set
    End Property

    ''' <summary>
    ''' Resets only the thresholds, intervals, CPU limit and pass count; auto-clear, the modes, the
    ''' hotkey and the colors keep their values. The defaults are shown, saved and applied in that
    ''' order.
    ''' </summary>
    Private Sub BaseSettings(ByVal sender As Object, _
                            ByVal e As EventArgs) Handles ButDefaulSettings.Click
        AutoClearAt = CInt(RAMInMB * RatioToIncreaseManually)
        ClearTo = CInt(RAMInMB * RatioToCheckAutoClearPass)
        CheckCPU = True
        ' 20% here, while a fresh install without stored settings gets 50% from GetAutoClearParam.
        CPU_Usage = 20
        CheckInterval = 10
        RefreshInterval = 10
        ClearPass = 1
        LoadSettings2TrackingControl()
        SaveAutoClearParam()
        ByAutomatically()
    End Sub

    ''' <summary>
    ''' Runs in the order controls to fields, fields to registry, fields to timers and hotkey.
    ''' </summary>
    Private Sub LoadSettings(ByVal sender As Object, _
                             ByVal e As EventArgs) Handles ButOK.Click
        LoadSettingsFromTrackingControl()
        SaveAutoClearParam()
        ByAutomatically()
    End Sub

    Private Sub AutoClearModeRestoreSettings(ByVal sender As Object, _
                             ByVal e As EventArgs) Handles ButCancel.Click
        ' Puts the saved field values back into the controls, which discards unsaved edits.
        LoadSettings2TrackingControl()
    End Sub

    ''' <summary>
    ''' Changes only the pickers; the colors take effect once OK saves and ByAutomatically redraws
    ''' the icons.
    ''' </summary>
    Private Sub ResetColors(ByVal sender As Object, ByVal e As EventArgs) Handles KBResetColor.Click
        KClB1.SelectedColor = Color.Blue
        KClB2.SelectedColor = Color.Orange
        KClB3.SelectedColor = Color.Red
    End Sub

    ''' <summary>
    ''' Runs when any of the three mode boxes changes. If that left all three unchecked, Normal is
    ''' checked again. Setting it raises this handler once more with a checked box, so it stops
    ''' there.
    ''' </summary>
    Private Sub IfNotChecked(ByVal sender As Object, ByVal e As EventArgs) Handles CBClearCache.CheckedChanged, CBTrimWS.CheckedChanged, CBClearNomally.CheckedChanged
        Dim ckb As KryptonCheckBox = CType(sender, KryptonCheckBox)
        If Not ckb.Checked Then
            If Not CBClearNomally.Checked Then
                If Not CBTrimWS.Checked Then
                    If Not CBClearCache.Checked Then
                        CBClearNomally.Checked = True
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub MIExit_Click_1(ByVal sender As Object, _
         ByVal e As EventArgs) Handles MIExit.Click
        ExitApplication()
    End Sub

    Private Sub ByForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ExitApplication()
    End Sub

    ''' <summary>
    ''' Removes the tray icon and stops both timers and all hotkeys before the form is disposed and
    ''' the message loop ends.
    ''' </summary>
    Private Sub ExitApplication()
        AppNotifyIcon.Dispose()
        ' Dừng lại tất cả các Timer
        CheckTimer.Stop()
        CheckRAM.Stop()

        ' bỏ đi cái hotkey
        _GetHotKeyModifiersReturn.Unregister(hotkeyID)
        _GetHotKeyModifiersReturn.UnregisterAll()

        Me.Dispose()
        Application.Exit()
    End Sub

#Region "UI"

    Private Sub AppNotifyIcon_MouseDoubleClick(ByVal sender As Object, _
          ByVal e As EventArgs) Handles AppNotifyIcon.DoubleClick, MIOpen.Click
        Show()
        WindowState = FormWindowState.Normal
        ' Auto-clear checks pause while the window is open. ByAutomatically restarts them on OK or
        ' Defaults, and when the window is hidden to the tray again.
        CheckRAM.Stop()
    End Sub

    Private Sub MIClrCache_Click(ByVal sender As Object, _
          ByVal e As EventArgs) Handles MIClrCache.Click, ButClearCache.Click
        _ToolStripLabelText.ClearCache()
    End Sub

    Private Sub ClrMem(ByVal sender As Object, _
         ByVal e As EventArgs) Handles ButClearNow.Click
        ' Uses the same single worker as the tray and hotkey paths, so a click while a clear is
        ' running does nothing.
        StartThread(AddressOf NulllCat)
    End Sub

    Private Sub MIClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MIClear.Click
        If t Is Nothing OrElse Not t.IsAlive Then
            StartThread(AddressOf CheckRAMUsingProgress)
        End If
    End Sub

    Private Sub OnHotKeyPressed(ByVal sender As Object, ByVal e As HotKeyCombination) Handles _GetHotKeyModifiersReturn.HotKeyPressed
        If t Is Nothing OrElse Not t.IsAlive Then
            StartThread(AddressOf CheckRAMUsingProgress)
        End If
    End Sub

    ''' <summary>
    ''' Runs every CheckInterval minutes while auto-clear is on. YourNextEventsWhenRAMisLow may
    ''' shorten the interval to one minute; when memory is fine, it goes back to the full interval.
    ''' </summary>
    Private Sub CheckRamUsingTimer(ByVal sender As Object, ByVal e As EventArgs) Handles CheckRAM.Tick
        _AutoClearing.Update()
        If CInt(_AutoClearing.PhysicalAvailable \ MB) < AutoClearAt Then
            AppNotifyIcon.ShowBalloonTip(2000, Toolstriptext(4).Replace("{0}", CStr(NUDAutoClearAt.Value)), _
                                         Toolstriptext(0), _
                                         ToolTipIcon.Info)
            StartThread(AddressOf YourNextEventsWhenRAMisLow)
        Else
            CheckRAM.Interval = CheckInterval * 1000 * 60
        End If
    End Sub

    Private Sub TrimWS(ByVal sender As Object, ByVal e As EventArgs) Handles ButTrimWS.Click, MITrimWS.Click
        TrimProcessesWorkingSet()
    End Sub

    ''' <summary>
    ''' Paints the scale of the usage graph in P1's background: total MB at the top, half of it in
    ''' the middle, and 0 B at the bottom. 8192 MB shows 8192 and 4096.
    ''' </summary>
    Private Sub CreateProcessInstance()
        Dim g As Graphics
        Dim DrawingTextInProcess As Bitmap = New Bitmap(P1.Width, P1.Height, _
                                          Drawing.Imaging.PixelFormat.Format24bppRgb)
        g = Graphics.FromImage(DrawingTextInProcess)
        g.Clear(Color.Black)

        g.DrawString(CStr(PhysicalTotal \ MB) & " MB", _Font, Brushes.LimeGreen, 2, 2)
        g.DrawString(CStr(PhysicalTotal \ (2 * MB)) & " MB", _Font, Brushes.LimeGreen, 2, P1.Height \ 2 - 10)
        g.DrawString("0" & " B", _Font, Brushes.LimeGreen, 2, P1.Height - 20)

        P1.BackgroundImage = DrawingTextInProcess
    End Sub

    ''' <summary>
    ''' Reuses one 16x16 bitmap, clearing it for each number i and drawing i in color c. The table
    ''' index is i itself, or 100 - i in free-memory mode, so icons(used percent) shows the free
    ''' percent there. Any icon already at that index is disposed before it is replaced.
    ''' </summary>
    Private Sub MakeIcon(ByVal from As Integer, ByVal [to] As Integer, ByVal c As Color)
        Using b As SolidBrush = New SolidBrush(c)
            Using bm As Bitmap = New Bitmap(16, 16, Drawing.Imaging.PixelFormat.Format32bppArgb)
                Using g As Graphics = Graphics.FromImage(bm)
                    Dim invert As Boolean = (iconMode = TrayIconMode.FreeMemory)

                    For i As Integer = from To [to]
                        g.Clear(Color.Transparent)

                        Dim use As Integer
                        If invert Then
                            use = 100 - i
                        Else
                            use = i
                        End If

                        g.DrawString(CStr(i), _Font, b, 0, 0)
                        If icons(use) IsNot Nothing Then icons(use).Dispose()

                        icons(use) = Drawing.Icon.FromHandle(bm.GetHicon())
                    Next
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Returns True when the CPU counts as busy. It averages 20 samples taken 50 ms apart (about
    ''' one second of blocking) and compares the rounded mean with CPU_Usage. A mean of 50.4 rounds
    ''' to 50, which is not above 50.
    ''' </summary>
    Private Function CPUUsage() As Boolean
        Dim total As Single
        If cpuCounter Is Nothing Then
            Try
                cpuCounter = New PerformanceCounter("Processor", _
                                                    "% Processor Time", _
                                                    "_Total")
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error in getting CPU usage , please disable CPU checking", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' If the counter cannot be created, True makes every caller skip the CPU-gated
                ' clear.
                Return True
            End Try
        End If

        For i As Integer = 1 To 20
            total += cpuCounter.NextValue()
            Thread.Sleep(50)
        Next
        Return CInt(total / 20) > Me.CPU_Usage
    End Function

    Private Sub StartThread(ByVal start As ThreadStart)
        If t Is Nothing OrElse Not t.IsAlive Then
            t = New Thread(start)
            ' A background thread does not keep the process alive after the form exits.
            t.IsBackground = True
            t.Start()
        End If
    End Sub

    Private Sub NulllCat()
        ' True converts to -1 in And, so it keeps the Normal bit: the result is nonzero only when
        ' CPU checking is on and Normal mode is selected.
        If CheckCPU And (ClearMod And ClearModes.Normal) Then
            TSL.Text = Toolstriptext(0)
            If Not CPUUsage() Then
                ClearMemoryManually(ClearTo)
            Else
                TSL.Text = Toolstriptext(1)
            End If
        Else
            ClearMemoryManually(ClearTo)
        End If
    End Sub

    Private Sub ClearMemoryManually(ByVal ClearTo As Integer)
        ' A string of MB UTF-16 chars takes about 2 MB, so ClearTo \ 2 strings hold about ClearTo
        ' MB. For example, 2048 gives 1024 strings, which is about 2048 MB.
        Dim valueAllocatedForEachTime As Integer = ClearTo \ 2

        TSpb.ProgressBar.Value = 0
        TSpb.ProgressBar.Maximum = valueAllocatedForEachTime

        Dim List As New List(Of String)
        ' Any exception, such as running out of memory, ends the allocation early; the list is
        ' then emptied and collected all the same.
        Try
            For i As Integer = 1 To valueAllocatedForEachTime
                List.Add(New String(ChrW(0), MB))
                TSL.Text = Toolstriptext(2).Replace("{0}", CStr(i))
                TSpb.PerformStep()
            Next
        Catch
        End Try
        List.Clear()

        ' Once the list is cleared, the strings are unreachable, and the collection returns their
        ' memory.
        GC.Collect(GC.GetGeneration(List))
        GC.WaitForPendingFinalizers()

        TSL.Text = Toolstriptext(3)
    End Sub

#End Region

    ''' <summary>
    ''' The tray-menu and hotkey path: it reports free RAM, measures the CPU when gated, and clears
    ''' only when the CPU is not busy.
    ''' </summary>
    Private Sub CheckRAMUsingProgress()
        If CheckCPU And (ClearMod And ClearModes.Normal) Then
            AppNotifyIcon.ShowBalloonTip(2000, String.Format("RAM = {0} MB", _AutoClearing.PhysicalAvailable \ MB), _
                                         Toolstriptext(0), ToolTipIcon.Info)
            If Not CPUUsage() Then
                ClearMemoryCustom(ClearTo)
            Else
                AppNotifyIcon.ShowBalloonTip(2000, Toolstriptext(1), _
                                             Toolstriptext(1), _
                                             ToolTipIcon.Info)
            End If
        Else
            ClearMemoryCustom(ClearTo)
        End If
    End Sub

    ''' <summary>
    ''' The CheckRAM path: a busy CPU sets a one-minute retry, otherwise the interval goes back to
    ''' CheckInterval minutes before clearing.
    ''' </summary>
    Private Sub YourNextEventsWhenRAMisLow()
        If CheckCPU And (ClearMod And ClearModes.Normal) Then
            If Not CPUUsage() Then
                CheckRAM.Interval = CheckInterval * 1000 * 60
                ClearMemoryCustom(ClearTo)
            Else
                AppNotifyIcon.ShowBalloonTip(2000, Toolstriptext(1), Toolstriptext(5), ToolTipIcon.Info)
                CheckRAM.Interval = 60000
            End If
        Else
            CheckRAM.Interval = CheckInterval * 1000 * 60
            ClearMemoryCustom(ClearTo)
        End If
    End Sub

    ''' <summary>
    ''' The tray, hotkey and auto-clear way: each pass runs the modes chosen in the options, then a
    ''' balloon tells how much RAM is free.
    ''' </summary>
    Private Sub ClearMemoryCustom(ByVal ClearTo As Integer)
        ' Each pass runs every selected mode in the order allocate, cache, trim; three passes
        ' repeat all of them three times.
        For pass As Integer = 1 To ClearPass
            If (ClearMod And ClearModes.Normal) <> 0 Then ClearMemoryManually(ClearTo)
            If (ClearMod And ClearModes.Cache) <> 0 Then _ToolStripLabelText.ClearCache()
            If (ClearMod And ClearModes.TrimWorkingSet) <> 0 Then TrimProcessesWorkingSet()
        Next
        _AutoClearing.Update()
        AppNotifyIcon.ShowBalloonTip(2000, Toolstriptext(3), String.Format("RAM = {0} MB", _AutoClearing.PhysicalAvailable \ MB), ToolTipIcon.Info)
    End Sub

    Private Sub CheckTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        _AutoClearing.Update()
        PhysicalAvailable = _AutoClearing.PhysicalAvailable
        Dim PagedAvailable As Long = _AutoClearing.PagedAvailable
        ' Integer percent of free physical memory, which also picks the graph sample and the tray
        ' icon.
        Dim freePercent As Integer = CInt(PhysicalAvailable * 100 \ PhysicalTotal)
        ' For example, 8 GB with 2 GB free shows 8388608 KB, then 2097152 KB (25%).
        LPhysical2.Text = String.Format(Process1, PhysicalTotal \ KB, PhysicalAvailable \ KB, freePercent, _AutoClearing.SystemCache \ KB)
        LPageFile2.Text = String.Format(Process2, PagedTotal \ KB, PagedAvailable \ KB, PagedAvailable * 100 \ PagedTotal)
        ' The graph draws higher values lower, over P1's scale (total at the top, 0 at the bottom),
        ' so the free share draws the memory in use.
        TrackingControl.AddSample(freePercent)
        ' icons is indexed by used percent in both number modes.
        If iconMode <> TrayIconMode.AppIcon Then AppNotifyIcon.Icon = icons(100 - freePercent)
    End Sub

    Private Sub AppNotifyIcon_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' A tray tip holds at most 63 characters.
        AppNotifyIcon.Text = Me.Text & ControlChars.NewLine & String.Format("RAM = {0} MB", PhysicalAvailable \ MB)
    End Sub

    ''' <summary>
    ''' Passing -1 for both sizes asks Windows to trim each process's working set. Processes whose
    ''' handle cannot be opened throw, and they are skipped.
    ''' </summary>
    Private Shared Sub TrimProcessesWorkingSet()
        For Each p As Process In Process.GetProcesses()
            Try
                KernelNative.SetProcessWorkingSetSize(p.Handle, -1, -1)
            Catch ex As Exception
            End Try
        Next
        ' Lets COM unload DLLs that are no longer in use.
        OleNative.CoFreeUnusedLibraries()
    End Sub

#Region "handle"

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' WM_SYSCOMMAND with SC_MINIMIZE: the window hides to the tray instead of minimizing. The
        ' message is not passed on, and ByAutomatically restarts the auto-clear timer that opening
        ' the window had stopped.
        If m.Msg = &H112 AndAlso m.WParam = CType(&HF020, IntPtr) Then
            Hide()
            ByAutomatically()
        Else
            MyBase.WndProc(m)
        End If
    End Sub

#End Region

    Private Sub Localizing(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    ''' <summary>
    ''' After localization, the tray menu items copy their texts from the matching buttons so that
    ''' both read the same.
    ''' </summary>
    Private Sub Localized(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
        MIClear.Text = ButClearNow.Text
        MIClrCache.Text = ButClearCache.Text
        MITrimWS.Text = ButTrimWS.Text
    End Sub

    Private Function LocalizationName() As String Implements IMenuVisitor.GetName
        ' The same prefix as the key under which the constructor registers the status texts.
        Return "ClearMemory.MainForm"
    End Function

End Class
