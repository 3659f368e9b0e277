' Windows Forms wizard page, plugged into the options host through IOptionsPage, that applies
' preset system tweaks when its buttons are clicked. The visual-effects buttons write Explorer and
' desktop values straight into the current user's registry through Registry.SetValue, and use
' LogFormat.OsVersion to choose the UserPreferencesMask bytes. The memory, timeout and one-click
' system buttons go through AppSettings.HardwareTweaks instead. Radio buttons on the form choose
' which preset a button writes. Other items launch helper programs from the application folder or
' delete shell-view and group-policy data. The page keeps no state of its own between clicks.
Imports Microsoft.Win32
Imports System.Threading

Friend NotInheritable Partial Class WizardPanel
    Implements IOptionsPage

    ''' <summary>
    ''' The constructor loads the banner text and applies the action list after InitializeComponent,
    ''' which creates the form's designer members that these calls reach through Me.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Banner.LoadText()
        Me.Actions.Apply()
    End Sub

    ''' <summary>
    ''' Handles ButAppearanceSl despite its name. The two Case tests split on the Vista value, so
    ''' exactly one branch runs for any OsVersion.
    ''' </summary>
    Private Sub ButTimeout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButAppearanceSl.Click
        Select Case LogFormat.OsVersion
            Case Is < WindowsVersion.WindowsVista
                ' Before Vista, the classic System Properties applet is opened through rundll32 on
                ' page index 3.
                Process.Start("rundll32.exe", "shell32.dll,Control_RunDLL sysdm.cpl,,3")
                ' SendKeys types into whatever window is active. The half-second pause gives the
                ' applet time to open and take focus before the "s" key is sent.
                Thread.Sleep(500)
                SendKeys.Send("s")
            Case Is >= WindowsVersion.WindowsVista
                Process.Start("SystemPropertiesPerformance.exe")
        End Select
    End Sub

    ''' <summary>
    ''' Handles ButAppearanceDf and writes one fixed preset that turns every listed effect on.
    ''' SetValue picks the registry kind from the .NET type: String becomes REG_SZ, Integer becomes
    ''' REG_DWORD and Byte() becomes REG_BINARY. The quoted "1" and the bare 1 therefore write
    ''' different value kinds and should keep their types. SetValue also creates any subkey that is
    ''' missing.
    ''' </summary>
    Private Sub ButAppearanceSl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButAppearanceDf.Click
        Dim Binary_UserPreferencesMask() As Byte
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop\WindowMetrics", "MinAnimate", "1")
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "SmoothScroll", 1)
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarAnimations", 1)
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewShadow", 1)
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewAlphaSelect", 1)
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewWatermark", 1)
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "DragFullWindows", "1")
        ' A four-byte mask is stored here for every OS. The write at the end of the method then
        ' replaces it with the array chosen by OS version, so the later value is the one that
        ' remains.
        Binary_UserPreferencesMask = New [Byte](3) {14, 44, 6, 128}
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "UserPreferencesMask", Binary_UserPreferencesMask)
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\ThemeManager", "ThemeActive", "1")
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "IconsOnly", 0)
        Dim l_Binary_UserPreferencesMask() As Byte = Binary_UserPreferencesMask
        ' Only 2000, XP, 2003 and Vista get a mask: 4 bytes for the first three, 8 bytes for
        ' Vista. On any other OsVersion the array keeps the four-byte default set above, and that
        ' is what gets stored again at 505.
        Select Case LogFormat.OsVersion
            Case WindowsVersion.Windows2000, WindowsVersion.WindowsXP, WindowsVersion.Windows2003
                Binary_UserPreferencesMask = New [Byte](3) {14, 44, 6, 128}
                l_Binary_UserPreferencesMask = Binary_UserPreferencesMask
            Case WindowsVersion.WindowsVista
                Binary_UserPreferencesMask = New [Byte](7) {152, 62, 7, 128, 18, 0, 0, 0}
                l_Binary_UserPreferencesMask = Binary_UserPreferencesMask
        End Select
        ' On 2000, XP and 2003 this rewrites the same four bytes as the earlier write. On Vista it
        ' stores the eight-byte array instead.
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "UserPreferencesMask", l_Binary_UserPreferencesMask)
    End Sub

    ''' <summary>
    ''' Handles ButAppearanceOk. It first resets VisualFxSetting to 0 through AppSettings, then
    ''' writes three values common to all presets: minimize animation off, taskbar animations off,
    ''' list-view shadow on. After that, each checked RBa button runs its own block. With none
    ''' checked, only the common values are written.
    ''' </summary>
    Private Sub ButAppearanceSl_Click_Copy(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButAppearanceOk.Click
        AppSettings.HardwareTweaks.VisualFxSetting.SetValue(0)
        Dim Binary_UserPreferencesMask() As Byte
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop\WindowMetrics", "MinAnimate", "0")
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarAnimations", 0)
        Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewShadow", 1)
        ' RBa1 is the richest preset: smooth scrolling, alpha selection, watermark, full-window
        ' drag, themes and WebView all on, and IconsOnly off.
        If Me.RBa1.Checked() Then
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "SmoothScroll", 1)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewAlphaSelect", 1)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewWatermark", 1)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "DragFullWindows", "1")
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\ThemeManager", "ThemeActive", "1")
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "WebView", 1)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "IconsOnly", 0)
            ' The empty array means no mask was chosen. Only a Select branch that matches the OS
            ' gives it a length above zero, which lets the write below go ahead.
            Dim l_Binary_UserPreferencesMask() As Byte = New [Byte]() {}
            Select Case LogFormat.OsVersion
                ' The mask length follows the OS here too: 4 bytes for 2000/XP/2003, 8 for Vista.
                ' Other versions keep the stored mask.
                Case WindowsVersion.Windows2000, WindowsVersion.WindowsXP, WindowsVersion.Windows2003
                    Binary_UserPreferencesMask = New [Byte](3) {0, 0, 2, 128}
                    l_Binary_UserPreferencesMask = Binary_UserPreferencesMask
                Case WindowsVersion.WindowsVista
                    Binary_UserPreferencesMask = New [Byte](7) {152, 18, 3, 128, 18, 0, 0, 0}
                    l_Binary_UserPreferencesMask = Binary_UserPreferencesMask
            End Select
            If l_Binary_UserPreferencesMask.Length > 0 Then Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "UserPreferencesMask", l_Binary_UserPreferencesMask)
        End If
        ' RBa2 differs from RBa1 in turning the watermark and WebView off and IconsOnly on. Its
        ' 2000/XP/2003 mask is the same as RBa1's, and its Vista mask differs only in the first
        ' byte (144 against 152).
        If Me.RBa2.Checked() Then
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "SmoothScroll", 1)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewAlphaSelect", 1)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewWatermark", 0)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "DragFullWindows", "1")
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\ThemeManager", "ThemeActive", "1")
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "WebView", 0)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "IconsOnly", 1)
            Dim l_Binary_UserPreferencesMask() As Byte = New [Byte]() {}
            Select Case LogFormat.OsVersion
                Case WindowsVersion.Windows2000, WindowsVersion.WindowsXP, WindowsVersion.Windows2003
                    Binary_UserPreferencesMask = New [Byte](3) {0, 0, 2, 128}
                    l_Binary_UserPreferencesMask = Binary_UserPreferencesMask
                Case WindowsVersion.WindowsVista
                    Binary_UserPreferencesMask = New [Byte](7) {144, 18, 3, 128, 18, 0, 0, 0}
                    l_Binary_UserPreferencesMask = Binary_UserPreferencesMask
            End Select
            If l_Binary_UserPreferencesMask.Length > 0 Then Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "UserPreferencesMask", l_Binary_UserPreferencesMask)
        End If
        ' RBa3 turns off everything RBa1 enables, including themes ("0") and full-window drag. It
        ' also writes its own mask arrays for both OS groups.
        If Me.RBa3.Checked() Then
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "SmoothScroll", 0)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewAlphaSelect", 0)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewWatermark", 0)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "DragFullWindows", "0")
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\ThemeManager", "ThemeActive", "0")
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "WebView", 0)
            Registry.SetValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "IconsOnly", 1)
            Dim l_Binary_UserPreferencesMask() As Byte = New [Byte]() {}
            Select Case LogFormat.OsVersion
                Case WindowsVersion.Windows2000, WindowsVersion.WindowsXP, WindowsVersion.Windows2003
                    Binary_UserPreferencesMask = New [Byte](3) {0, 0, 0, 128}
                    l_Binary_UserPreferencesMask = Binary_UserPreferencesMask
                Case WindowsVersion.WindowsVista
                    Binary_UserPreferencesMask = New [Byte](7) {144, 18, 3, 128, 16, 0, 0, 0}
                    l_Binary_UserPreferencesMask = Binary_UserPreferencesMask
            End Select
            If l_Binary_UserPreferencesMask.Length > 0 Then Registry.SetValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "UserPreferencesMask", l_Binary_UserPreferencesMask)
        End If
    End Sub

    ''' <summary>
    ''' Handles ButSystemAuto and sets ten HardwareTweaks options in one click. Prefetcher and
    ''' Superfetch get 3 rather than a Boolean. VisualFxSetting gets 0, the same value the
    ''' ButAppearanceOk handler writes.
    ''' </summary>
    Private Sub ButMemory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButSystemAuto.Click
        AppSettings.HardwareTweaks.DisableLastAccessUpdate.SetValue(True)
        AppSettings.HardwareTweaks.Disable8Dot3Names.SetValue(True)
        AppSettings.HardwareTweaks.DisableCrashDump.SetValue(True)
        AppSettings.HardwareTweaks.DisableLowDiskCheck.SetValue(True)
        AppSettings.HardwareTweaks.EnableBootDefrag.SetValue(True)
        AppSettings.HardwareTweaks.EnablePrefetcher.SetValue(3)
        AppSettings.HardwareTweaks.EnableSuperfetch.SetValue(3)
        AppSettings.HardwareTweaks.DisableErrorReporting.SetValue(True)
        AppSettings.HardwareTweaks.AutoKillHungApps.SetValue(True)
        AppSettings.HardwareTweaks.VisualFxSetting.SetValue(0)
    End Sub

    ''' <summary>
    ''' RBm1 and RBm2 write opposite values for the same three settings. RBm1 sets AlwaysUnloadDll
    ''' True and the other two False, and RBm2 the reverse. If neither is checked, nothing is
    ''' written.
    ''' </summary>
    Private Sub ButMemory_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButMemory.Click
        If Me.RBm1.Checked() Then
            AppSettings.HardwareTweaks.AlwaysUnloadDll.SetValue(True)
            AppSettings.HardwareTweaks.DisablePagingExecutive.SetValue(False)
            AppSettings.HardwareTweaks.LargeSystemCache.SetValue(False)
        End If
        If Me.RBm2.Checked() Then
            AppSettings.HardwareTweaks.AlwaysUnloadDll.SetValue(False)
            AppSettings.HardwareTweaks.DisablePagingExecutive.SetValue(True)
            AppSettings.HardwareTweaks.LargeSystemCache.SetValue(True)
        End If
    End Sub

    ''' <summary>
    ''' Three presets for shutdown and hang handling. AutoEndTasks is always written when a preset
    ''' is checked, but each timeout is written only when its setting reports IsAvailable. The
    ''' values are hung-app, wait-to-kill-app and wait-to-kill-service in that order: RBu1 gives
    ''' 1000/1000/1000, RBu2 gives 5000/20000/20000, and RBu3 gives 2000/5000/5000.
    ''' </summary>
    Private Sub ButTimeout_Click_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTimeout.Click
        If Me.RBu1.Checked Then
            ' RBu1 is the only preset that turns AutoEndTasks on.
            AppSettings.HardwareTweaks.AutoEndTasks.SetValue(True)
            If AppSettings.HardwareTweaks.HungAppTimeout.IsAvailable Then AppSettings.HardwareTweaks.HungAppTimeout.SetValue(1000)
            If AppSettings.HardwareTweaks.WaitToKillAppTimeout.IsAvailable Then AppSettings.HardwareTweaks.WaitToKillAppTimeout.SetValue(1000)
            If AppSettings.HardwareTweaks.WaitToKillServiceTimeout.IsAvailable Then AppSettings.HardwareTweaks.WaitToKillServiceTimeout.SetValue(1000)
        End If
        If Me.RBu2.Checked Then
            AppSettings.HardwareTweaks.AutoEndTasks.SetValue(False)
            If AppSettings.HardwareTweaks.HungAppTimeout.IsAvailable Then AppSettings.HardwareTweaks.HungAppTimeout.SetValue(5000)
            If AppSettings.HardwareTweaks.WaitToKillAppTimeout.IsAvailable Then AppSettings.HardwareTweaks.WaitToKillAppTimeout.SetValue(20000)
            If AppSettings.HardwareTweaks.WaitToKillServiceTimeout.IsAvailable Then AppSettings.HardwareTweaks.WaitToKillServiceTimeout.SetValue(20000)
        End If
        If Me.RBu3.Checked Then
            AppSettings.HardwareTweaks.AutoEndTasks.SetValue(False)
            If AppSettings.HardwareTweaks.HungAppTimeout.IsAvailable Then AppSettings.HardwareTweaks.HungAppTimeout.SetValue(2000)
            If AppSettings.HardwareTweaks.WaitToKillAppTimeout.IsAvailable Then AppSettings.HardwareTweaks.WaitToKillAppTimeout.SetValue(5000)
            If AppSettings.HardwareTweaks.WaitToKillServiceTimeout.IsAvailable Then AppSettings.HardwareTweaks.WaitToKillServiceTimeout.SetValue(5000)
        End If
    End Sub

    ''' <summary>
    ''' Builds the path by appending "\StartUpManager.exe" to AppFolder. The service-manager link
    ''' below uses Path.Combine instead. Process.Start throws if the file cannot be started, and
    ''' this handler does not catch it.
    ''' </summary>
    Private Sub LLbsumgr_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LLbsumgr.Click
        Process.Start(LogFormat.AppFolder & "\StartUpManager.exe")
    End Sub

    Private Sub LLbsvmgr_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LLbsvmgr.Click
        Process.Start(IO.Path.Combine(LogFormat.AppFolder, "ServiceManager.exe"))
    End Sub

    ''' <summary>
    ''' Removes the Shell\Bags key twice: from the current user's classes and from the machine
    ''' software branch. Both paths are built from RegistryHelper2's root prefixes.
    ''' </summary>
    Private Sub NBIResetShell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NBIResetShell.Click
        RegistryHelper2.DeleteKey(RegistryHelper2.CurrentUserKey & "Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags")
        RegistryHelper2.DeleteKey(RegistryHelper2.LocalMachineSoftwareKey & "Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags")
    End Sub

    ''' <summary>
    ''' The group-policy reset first deletes the per-user Group Policy Objects key, then the user
    ''' and machine Registry.pol files under SystemFolder\GroupPolicy. Each step runs regardless of
    ''' the others.
    ''' </summary>
    Private Sub NBIResetGP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NBIResetGP.Click
        RegistryHelper2.DeleteKey(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Group Policy Objects")
        Del(RegistryHelper2.SystemFolder & "\GroupPolicy\User\Registry.pol")
        Del(RegistryHelper2.SystemFolder & "\GroupPolicy\Machine\Registry.pol")
    End Sub

    ''' <summary>
    ''' Deletes the file only when it exists, so a missing path is skipped quietly.
    ''' </summary>
    Private Shared Sub Del(ByVal x As String)
        If IO.File.Exists(x) Then IO.File.Delete(x)
    End Sub

    ''' <summary>
    ''' Nothing is drawn from PanelState here, because the page holds no settings to show or
    ''' refresh.
    ''' </summary>
    Sub Brush(ByVal state As PanelState) Implements IOptionsPage.Brush
    End Sub

    ''' <summary>
    ''' The interface's reset has nothing to undo, since each button writes its changes immediately
    ''' when clicked.
    ''' </summary>
    Sub Reset(ByVal state As PanelState) Implements IOptionsPage.Reset
    End Sub

    ''' <summary>
    ''' Returns a constant key, so every instance of this page reports the same identity to the
    ''' options host.
    ''' </summary>
    Function GetKey() As String Implements IOptionsPage.GetKey
        Return "WellaLor.PanelWizard"
    End Function
End Class
