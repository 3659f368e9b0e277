' Lets a user view and change startup and shutdown tweaks: on form load, each tweak from
' SystemHelper.Tweaks is bound through SettingsCollection to its editing controls. The IPolicy and
' IPanelHost members return a fixed panel name and otherwise do nothing.
Namespace App
Friend NotInheritable Class PanelStartupShutdown
    Implements IPolicy, Global.c.IPanelHost

    Private _Annih As String = String.Empty


    ''' <summary>
    ''' InitializeComponent must run first, because it creates ActionPanel1 before its style and
    ''' layout are changed.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ActionPanel1.DisableStyle()
        Me.ActionPanel1.CorrectLayout()

    End Sub


    Private Sub PanelStartupShutDown_Load(ByVal Sender As Object, ByVal E As System.EventArgs) Handles MyBase.Load
        ' Timeout and delay tweaks each bind a numeric box, a button and a label, while on/off
        ' tweaks bind one check box.
        SettingsCollection.Bind(SystemHelper.Tweaks.AutoCheckTimeout, NUDact, Butact, New Control() {Me.Lbact})
        ' The empty array means no extra controls go with this check box.
        SettingsCollection.Bind(SystemHelper.Tweaks.CreateLastKnownGood, CBrbo, New Control() {})
        SettingsCollection.Bind(SystemHelper.Tweaks.ClearPageFileAtShutdown, CBcpf, New Control() {})
        SettingsCollection.Bind(SystemHelper.Tweaks.HungAppTimeout, NUDHat, Buthat, New Control() {Me.Lbhat})
        SettingsCollection.Bind(SystemHelper.Tweaks.WaitToKillAppTimeout, NUDKat, Butkat, New Control() {Me.Lbkat})
        SettingsCollection.Bind(SystemHelper.Tweaks.WaitToKillServiceTimeout, NUDKst, Butkst, New Control() {Me.Lbkst})
        SettingsCollection.Bind(SystemHelper.Tweaks.HungLogonSessionsDelay, NUDSst, ButSst, New Control() {Me.LbSst})
        SettingsCollection.Bind(SystemHelper.Tweaks.PowerDownAfterShutdown, CBpdasd, New Control() {})
        SettingsCollection.Bind(SystemHelper.Tweaks.SkipAutoCheck, CBbe, New Control() {})
    End Sub

    Private Sub ReadValue() Implements IPolicy.ReadValue

    End Sub

    Private Sub WriteValue(ByVal value As Boolean) Implements IPolicy.WriteValue

    End Sub

    Private Sub SaveState(ByVal state As Global.c.PanelState) Implements Global.c.IPanelHost.SaveState

    End Sub

    Private Sub LoadState(ByVal state As Global.c.PanelState) Implements Global.c.IPanelHost.LoadState

    End Sub

    ''' <summary>
    ''' The host gets this same fixed name on every call.
    ''' </summary>
    Private Function GetPanelName() As String Implements Global.c.IPanelHost.GetPanelName
        Return "WellaLor.PanelStartupShutdown"
    End Function

End Class

End Namespace
