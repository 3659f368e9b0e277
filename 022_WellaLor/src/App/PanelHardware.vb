Namespace App
''' <summary>
''' Panel for hardware tweaks: its Load handler binds seventeen check boxes to SystemHelper.Tweaks
''' entries through SettingsCollection, and its IPanelHost members give the panel its name.
''' </summary>
Friend NotInheritable Class PanelHardware
    Implements IPolicy
    Implements c.IPanelHost

    ''' <summary>
    ''' InitializeComponent has to run first, so the designer-created check boxes exist before
    ''' anything else uses the form. The two hg0 calls then follow in a fixed order.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        hg0.Load()
        hg0.InitialAdd()
    End Sub

    ''' <summary>
    ''' Runs on the form's Load event, after the constructor has finished, so every check box named
    ''' below already exists. Each call pairs one tweak with one box and passes an empty Control
    ''' array as the third argument.
    ''' </summary>
    Private Sub PanelHardware_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.NvidiaOverclock, CBnvidiaoc, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.FxOverclock, CBfxoc, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.DisableMmx, CBdxdmmx, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.DisableAgp, CBdxdagp, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.DisableWideSurfaces, CBdxdws, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.DisableDualHeadDebug, CBdxdi, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.EnablePrintScreen, CBdxeps, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.ShowFrameRate, CBdxsfr, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.DisableNoSysLock, CBdxdnsl, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.ForceNoSysLock, CBdxfnsl, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.EmulationOnly, CBdxeo, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.DisableDirect3D, CBdxddp2, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.SoftwareOnly, CBdxso, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.EnableLba48, CBeblba, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.DisableOnboardCpu, CBdtol, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.CdRomAutoPlay, CBcdar, New Control() {})
        SettingsCollection.BindCheckBox(SystemHelper.Tweaks.UsbAutoPlay, CBusbar, New Control() {})
    End Sub


#Region "Interface"
    Private Sub ReadValue() Implements IPolicy.ReadValue
    End Sub

    Private Sub WriteValue(ByVal A0 As Boolean) Implements IPolicy.WriteValue
    End Sub

    Private Sub PanelSave(ByVal A0 As c.PanelState) Implements c.IPanelHost.OnSave
    End Sub

    Private Sub PanelLoad(ByVal A0 As c.PanelState) Implements c.IPanelHost.OnLoad
    End Sub


    ''' <summary>
    ''' Returns a constant namespace-qualified string, so every PanelHardware instance gives
    ''' IPanelHost callers the same name.
    ''' </summary>
    Private Function GetName() As String Implements c.IPanelHost.GetName
        Return "WellaLor.PanelHardware"
    End Function
#End Region
End Class
End Namespace
