' Options page for hardware tweaks that pairs settings with checkboxes and shows graphics details.
' The constructor builds the designer controls and then prepares the tab control and localizer. On
' Load, seventeen tweaks from AppSettings.HardwareTweaks are each passed to TweakBinder with their
' checkbox and no companion controls. Activation through IActivatable fills the graphics card and
' DirectX version boxes, and a button launches dxdiag.exe.
Partial Friend NotInheritable Class PanelHardware
    Implements IActivatable, IOptionsPage

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        hardwareTabControl.c()

        localizer.b()

    End Sub

    Private Sub PanelHardware_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each call hands over one tweak, its checkbox and an empty Control array; the pairings
        ' are made at Load, after construction has finished.
        TweakBinder.a(AppSettings.HardwareTweaks.GeForceOverclockTweak, geForceOverclockCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.Overclock3dfxTweak, voodooOverclockCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.SoftwareOnlyTweak, mmxCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.AgpTweak, agpCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.WiderSurfacesTweak, widerSurfacesCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.DualHeadTweak, dualHeadCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.MmxTweak, printScreenCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.FrameRateTweak, frameRateCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.NoSyslockTweak, noSyslockCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.ForceNoSyslockTweak, forceNoSyslockCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.EmulationOnlyTweak, emulationOnlyCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.NoDirect3DTweak, noDirect3DCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.SoftwareRenderTweak, softwareOnlyCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.Lba48Tweak, lba48Check, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.OnboardNicTweak, onboardNicCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.CdromAutoplayTweak, cdromAutoplayCheck, New Control() {})
        TweakBinder.a(AppSettings.HardwareTweaks.UsbAutoplayTweak, usbAutoplayCheck, New Control() {})
    End Sub

    Private Sub End_Over() Implements IActivatable.a
        ' Assigning Text replaces whatever an earlier activation left, so calling this again
        ' refreshes both boxes.
        Me.graphicsCardTextBox.Text = ResourceText.b() 'Tên Card Màn hình
        Me.directXVersionTextBox.Text = ResourceText.a() 'Phiên bản DirectX
    End Sub

    Private Sub Butdxdiag_Click(sender As Object, e As EventArgs) Handles dxdiagButton.Click
        ' Shell starts dxdiag.exe by name through the system search path and returns at once
        ' without waiting for it to close.
        Shell("dxdiag.exe")
    End Sub

    Private Sub GhiLaiTrangThai(ByVal value As Boolean) Implements IActivatable.a

    End Sub
#Region "IOptionsPage"

    Private Sub STDW_Over(ByVal state As PanelState) Implements IOptionsPage.b
    End Sub

    Private Sub SE_Over(ByVal state As PanelState) Implements IOptionsPage.a
    End Sub

    Private Function IOptionsPage_Name() As String Implements IOptionsPage.a
        ' A fixed string, so the page keeps the same identity whatever language the localizer
        ' applies.
        Return "WellaLor.PanelHardware"
    End Function
#End Region
End Class
