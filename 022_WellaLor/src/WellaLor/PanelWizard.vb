' Handles the wizard form's buttons and links. Three appearance presets and a restore-defaults
' button write visual-effect values straight into the user's registry. The memory, system and
' usage buttons only set fields on Reg and write nothing here. Each option comes from radio
' buttons checked one by one, so every preset is a fixed table of values. loadlanguage reads the
' [WIZARD] section of MD.readlanguage line by line into the controls in a fixed order. The
' remaining handlers open the system properties dialog or start companion tools found in
' MD.currentdir.
Imports Microsoft.Win32

Namespace WellaLor
Public Class PanelWizard

    ''' <summary>
    ''' Opens the system properties dialog on tab index 3 and waits half a second for it to take
    ''' focus, then sends "s" to whatever window has focus. If the dialog appears later than 500 ms,
    ''' the keystroke lands in another window.
    ''' </summary>
    Private Sub Butasetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butasetting.Click
        Interaction.Shell("rundll32.exe shell32.dll,Control_RunDLL sysdm.cpl,,3", AppWinStyle.NormalFocus)
        Threading.Thread.Sleep(500)
        My.Computer.Keyboard.SendKeys("s")
    End Sub

    ''' <summary>
    ''' Each preset has its own If, so with no radio button checked only Reg.msd changes.
    ''' Registry.SetValue picks the value kind from the .NET type: strings such as "0" become REG_SZ
    ''' and integers such as 1 become REG_DWORD. Keep each value's type as it is.
    ''' </summary>
    Private Sub Butaok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butaok.Click
        Reg.msd = "0"
        Dim ak As Byte()
        Dim smo As Byte()
        Dim ok As Byte()
        If RBa1.Checked = True Then
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop\WindowMetrics", "MinAnimate", "0")
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "SmoothScroll", 1)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarAnimations", 0)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewShadow", 1)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewAlphaSelect", 0)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewWatermark", 1)
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "DragFullWindows", "1")
            ' UserPreferencesMask is stored as a four-byte binary value; ak, smo and ok are each
            ' filled only inside their own branch.
            ak = New Byte() {&H0, &H0, &H2, &H80}
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "UserPreferencesMask", ak, RegistryValueKind.Binary)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\ThemeManager", "ThemeActive", "1")
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "WebView", 1)
        End If

        If RBa2.Checked = True Then
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop\WindowMetrics", "MinAnimate", "0")
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "SmoothScroll", 0)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarAnimations", 0)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewShadow", 1)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewAlphaSelect", 0)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewWatermark", 0)
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "DragFullWindows", "1")
            smo = New Byte() {&H0, &H0, &H2, &H80}
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "UserPreferencesMask", smo, RegistryValueKind.Binary)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\ThemeManager", "ThemeActive", "1")
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "WebView", 0)
        End If

        ' Besides setting the effect switches to 0, the third preset turns off ThemeActive and
        ' DragFullWindows and writes an empty Wallpaper string. This discards the user's wallpaper
        ' path.
        If RBa3.Checked = True Then
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop\WindowMetrics", "MinAnimate", "0")
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "SmoothScroll", 0)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarAnimations", 0)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewShadow", 0)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewAlphaSelect", 0)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewWatermark", 0)
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "DragFullWindows", "0")
            ok = New Byte() {&H0, &H0, &H0, &H80}
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "UserPreferencesMask", ok, RegistryValueKind.Binary)
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\ThemeManager", "ThemeActive", "0")
            Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "WebView", 0)
            Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "Wallpaper", "")
        End If
    End Sub

    ''' <summary>
    ''' Sets to 1 the same names the presets set to 0, but leaves WebView untouched and does not
    ''' restore Wallpaper. A wallpaper cleared by the third preset stays cleared.
    ''' </summary>
    Private Sub Butadf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butadf.Click
        Dim ak As Byte()
        Registry.SetValue(MD.hkcu & "Control Panel\Desktop\WindowMetrics", "MinAnimate", "1")
        Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "SmoothScroll", 1)
        Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarAnimations", 1)
        Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewShadow", 1)
        Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewAlphaSelect", 1)
        Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewWatermark", 1)
        Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "DragFullWindows", "1")
        ak = New Byte() {&HE, &H2C, &H6, &H80}
        Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "UserPreferencesMask", ak, RegistryValueKind.Binary)
        Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\ThemeManager", "ThemeActive", "1")
    End Sub

    ''' <summary>
    ''' Only assigns Reg fields. With no option checked, Reg keeps its previous values. For example,
    ''' the third option sets ipll to 393216, while the first two set 0.
    ''' </summary>
    Private Sub Butmok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butmok.Click
        If RBm1.Checked Then
            Reg.aud = True
            Reg.dpe = False
            Reg.lsc = False
            Reg.ipll = 0
        End If
        If RBm2.Checked Then
            Reg.aud = False
            Reg.dpe = False
            Reg.lsc = False
            Reg.ipll = 0
        End If
        If RBm3.Checked Then
            Reg.aud = False
            Reg.dpe = True
            Reg.lsc = True
            Reg.ipll = 393216
        End If
    End Sub

    ''' <summary>
    ''' Applies one fixed profile to Reg without reading any radio button. It also sets aud to
    ''' False, so the last button clicked decides aud: clicking Butmok with RBm1 afterwards sets it
    ''' back to True.
    ''' </summary>
    Private Sub Butsauto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsauto.Click
        Reg.bof = True
        Reg.aud = False
        Reg.ar = True
        Reg.crash = True
        Reg.ars = True
        Reg.aed = True
        Reg.eal = True
        Reg.dlau = True
        Reg.d83nc = True
        Reg.udma = True
        Reg.ep = 3
        Reg.cdcs = 4952
        Reg.cdp = 2904
        Reg.pte = 50000
        Reg.act = 3
        Reg.rbo = True
        Reg.nss = False
        Reg.cpf = False
        Reg.bmrus = 5000
        Reg.awr = True
        Reg.nldsc = True
        Reg.msd = 0
        Reg.ni = True
    End Sub

    ''' <summary>
    ''' hat, kat and kst are kept as numeric strings rather than numbers. For example, the second
    ''' option stores "5000", "20000" and "20000", while the first stores "1000" in all three.
    ''' </summary>
    Private Sub Butuok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butuok.Click
        If RBu1.Checked = True Then
            Reg.aet = True
            Reg.hat = "1000"
            Reg.kat = "1000"
            Reg.kst = "1000"
        End If
        If RBu2.Checked = True Then
            Reg.aet = False
            Reg.hat = "5000"
            Reg.kat = "20000"
            Reg.kst = "20000"
        End If
        If RBu3.Checked Then
            Reg.aet = False
            Reg.hat = "2000"
            Reg.kat = "5000"
            Reg.kst = "5000"
        End If

    End Sub

    ''' <summary>
    ''' Starts the tool only if the file exists in MD.currentdir; a missing file is silently
    ''' ignored.
    ''' </summary>
    Private Sub LLbstartupmanager_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLbstartupmanager.LinkClicked
        If IO.File.Exists(MD.currentdir & "\StartUpManager.exe") Then
            Process.Start(MD.currentdir + "\StartUpManager.exe")
        End If
    End Sub

    ''' <summary>
    ''' Does the same check for the service tool, but builds the path with Path.Combine and starts
    ''' it through Shell with normal focus.
    ''' </summary>
    Private Sub LLbservicemanager_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLbservicemanager.LinkClicked
        If IO.File.Exists(IO.Path.Combine(MD.currentdir, "ServiceManager.exe")) Then
            Interaction.Shell(IO.Path.Combine(MD.currentdir, "ServiceManager.exe"), AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Fills the wizard's captions from MD.readlanguage, which must be positioned at or before the
    ''' [WIZARD] header.
    ''' </summary>
    Sub loadlanguage()
        ' Skips lines until one equals [WIZARD], ignoring case. The loop has no other exit, so the
        ' header must be present.
        Do
        Loop Until MD.readlanguage.ReadLine.ToUpper = "[WIZARD]"
        ' The line directly after the header is read and discarded.
        MD.readlanguage.ReadLine()
        ' Each following line goes to the next control in this array order, so the language file
        ' must list texts in exactly this order, with RBu3 before RBu2. Every {ENTER} marker in a
        ' line is replaced by MD.xd.
        For Each item In {Lb1, GBa, RBa1, RBa2, RBa3, Butasetting, GBs, Butsauto, RBm1, RBm2, RBm3, RBu1, RBu3, RBu2, LLbstartupmanager, LLbservicemanager}
            item.text = MD.readlanguage.ReadLine().Replace("{ENTER}", MD.xd)
        Next
        ' The three OK buttons share entry 14 of MD.general, and the defaults button uses entry 9.
        Butaok.Text = MD.general(14)
        Butmok.Text = MD.general(14)
        Butuok.Text = MD.general(14)
        Butadf.Text = MD.general(9)
        ' addpic receives the link labels' texts only after they were loaded above, so this must
        ' stay after the loop.
        MD.addpic(LLbstartupmanager.Text)
        MD.addpic(LLbservicemanager.Text)
    End Sub

End Class
End Namespace
