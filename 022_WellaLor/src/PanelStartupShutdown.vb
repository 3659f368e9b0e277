' Startup and shutdown options page that ties each hardware tweak from AppSettings to the controls
' that show and edit it. The constructor builds the designer controls, then calls ApplyAll and
' ReadAll on hardwarePanel, in that order. When the Load event fires, PutAll hands each tweak and
' its controls to TweakBinder. Timeout tweaks get an input, a button and a label, while on/off
' tweaks get a single check box. The page reports a fixed name through IOptionsPage.
Partial Friend NotInheritable Class PanelStartupShutdown
    Implements IActivatable
    Implements IOptionsPage

    Private statusText As String = String.Empty
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.hardwarePanel.ApplyAll()
        ' ReadAll follows ApplyAll, so anything it reads reflects what ApplyAll has already done.
        Me.hardwarePanel.ReadAll()
    End Sub

    ''' <summary>
    ''' Binding waits for Load rather than the constructor, so every control passed below already
    ''' exists.
    ''' </summary>
    Private Sub PutAll(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Argument order is tweak, then input, button and label.
        TweakBinder.LinkTweakAndButtons(AppSettings.HardwareTweaks.AutoChkTimeout, diskCheckInput,
                                        diskCheckButton, diskCheckLabel)
        TweakBinder.LinkTweakAndControl(AppSettings.HardwareTweaks.Relaybootoption, lastKnownGoodCheckBox)
        TweakBinder.LinkTweakAndControl(AppSettings.HardwareTweaks.Pagefileclearstart, pageFileCheckBox)
        TweakBinder.LinkTweakAndButtons(AppSettings.HardwareTweaks.Hungappstimeout, hungAppInput,
                                        hungAppButton, hungAppLabel)
        TweakBinder.LinkTweakAndButtons(AppSettings.HardwareTweaks.Waittokillapptimeout, appKillInput,
                                        appKillButton, appKillLabel)
        TweakBinder.LinkTweakAndButtons(AppSettings.HardwareTweaks.WaitToKillService, serviceKillInput,
                                        serviceKillButton, serviceKillLabel)
        TweakBinder.LinkTweakAndButtons(AppSettings.HardwareTweaks.InterAppTimeout, hungLogonInput,
                                        hungLogonButton, hungLogonLabel)
        TweakBinder.LinkTweakAndControl(AppSettings.HardwareTweaks.ShutDownPowerDown, powerDownCheckBox)
        TweakBinder.LinkTweakAndControl(AppSettings.HardwareTweaks.Bootexecute, skipDiskCheckBox)
    End Sub

    Private Sub Activate() Implements IActivatable.Activate
    End Sub

    Private Sub Activate(ByVal active As Boolean) Implements IActivatable.Activate
    End Sub

    Private Sub SaveState(ByVal state As PanelState) Implements IOptionsPage.SaveState
    End Sub

    Private Sub LoadState(ByVal state As PanelState) Implements IOptionsPage.LoadState
    End Sub

    Private Function GetPageName() As String Implements IOptionsPage.GetPageName
        ' Constant, so every instance reports the same page name.
        Return "WellaLor.PanelStartupShutdown"
    End Function

End Class
