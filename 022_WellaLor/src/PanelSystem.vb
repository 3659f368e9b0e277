' Links the system and hardware tweak settings to this page's check boxes, combo boxes and numeric
' fields, and turns combo box choices into the numeric values the tweaks use. The constructor
' prepares the designer-built tweak container, the Load handler binds each setting to its editor,
' and the combo box handlers write computed values into the bound numeric fields. Two buttons
' delete or open the Windows Prefetch folder. Apply reads the prefetcher and superfetch combo
' boxes.
Imports System.IO

Partial Friend NotInheritable Class PanelSystem
    Inherits UserControl
    Implements IActivatable
    Implements IOptionsPage
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Tweakscontainer1.Init()
        ' Tweakscontainer1 is created by InitializeComponent, so Init and then Fin can only run
        ' after that call.
        Tweakscontainer1.Fin()
    End Sub
    Private Sub PanelSystem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The plain check box tweaks pass an empty control array, while the combo box and numeric
        ' tweaks further down also pass a button and their label or group box.
        TweakBinder.Bind(AppSettings.HardwareTweaks.DisablePagingExecutive, CBdpe, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.LargeSystemCache, CBlsc, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.BootOptimizeFunction, CBbof, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.AlwaysUnloadDll, CBaud, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.AutoReboot, CBar, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.CrashOnCtrlScroll, CBcrash, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.AutoRestartShell, CBars, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.AutoEndTasks, CBaet, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.DisableDrWatson, CBaed, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.EnableAutoLayout, CBeal, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.EnableUdma66, CBudma, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.Prefetcher, CbBep, ButPrefetch, New Control() {Lbep})
        TweakBinder.Bind(AppSettings.HardwareTweaks.Superfetch, CbBEs, ButEs, New Control() {LbEs})
        TweakBinder.Bind(AppSettings.HardwareTweaks.NtfsDisable8Dot3NameCreation, CBd83nc, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.NtfsDisableLastAccessUpdate, CBdlau, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.NtfsDisableCompression, CBNdc, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.NtfsDisableEncryption, CBNde, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.NtfsEncryptPagingFile, CBNepf, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.NtfsMftZoneReservation, CbBmft, Butmft, New Control() {Lbmft})
        TweakBinder.Bind(AppSettings.HardwareTweaks.DefaultSeparateVdm, CBdsvdm, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.SecondLevelDataCache, NUDSldc, Butsldc, New Control() {GBsldc})
        TweakBinder.Bind(AppSettings.HardwareTweaks.IoPageLockLimit, NUDIopll, Butipll, New Control() {LbIopll})
        TweakBinder.Bind(AppSettings.HardwareTweaks.CdfsCacheSize, NUDCdfsCs, Butcdcs, New Control() {Lbcdcs})
        TweakBinder.Bind(AppSettings.HardwareTweaks.CdfsPrefetch, NUDCdfsP, Butcdp, New Control() {Lbcdp})
    End Sub
    Private Sub Activate() Implements IActivatable.Activate
    End Sub
    Private Sub ButPrefetchDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrefetchDel.Click
        Try
            ' The folder is deleted recursively and then recreated, so it ends up empty but still
            ' present; if the delete fails, the create is skipped.
            Directory.Delete(RegistryHelper2.WindowsDirectory & "\Prefetch", True)
            Directory.CreateDirectory(RegistryHelper2.WindowsDirectory & "\Prefetch")
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ButPrefetchOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrefetchOpen.Click
        ' The folder path is handed to the shell to open; the lowercase name still matches because
        ' Windows paths ignore case.
        Process.Start(RegistryHelper2.WindowsDirectory & "\prefetch")
    End Sub
    Private Sub Activate(ByVal active As Boolean) Implements IActivatable.Activate
    End Sub
    Private Sub CbBsldc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBsldc.SelectedIndexChanged
        ' The selected position is used directly as an index into the CacheSizes table.
        NUDSldc.Value = AppSettings.HardwareTweaks.SecondLevelDataCache.CacheSizes(CbBsldc.SelectedIndex)
    End Sub
    Private Sub CbBIopll_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBIopll.SelectedIndexChanged
        ' Index 0 needs its own branch because the formula below would give 8 for it, not 0.
        If CbBIopll.SelectedIndex = 0 Then
            NUDIopll.Value = 0
        Else
            ' Exponentiation binds first, then multiplication, then integer division, so index 1
            ' gives 32*2\4 = 16 and index 3 gives 256\4 = 64, doubling at each step.
            NUDIopll.Value = 32 * 2 ^ CbBIopll.SelectedIndex \ 4
        End If
    End Sub
    Private Sub CbBcdcs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBcdcs.SelectedIndexChanged
        ' Each step doubles the size: index 0 gives 512, index 1 gives 1024, index 2 gives 2048.
        NUDCdfsCs.Value = 512 * 2 ^ CbBcdcs.SelectedIndex
    End Sub
    Private Sub CbBcdp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBcdp.SelectedIndexChanged
        ' The value grows linearly: index 0 gives 0 and index 3 gives 1536.
        NUDCdfsP.Value = CbBcdp.SelectedIndex * 512
    End Sub
    Private Sub Apply(ByVal state As PanelState) Implements IOptionsPage.Apply
        ' Reads the prefetcher and superfetch combo boxes together, in that order.
        BinaryFlagReader.Read(CbBep, CbBEs)
    End Sub
    Private Sub Restore(ByVal state As PanelState) Implements IOptionsPage.Restore
    End Sub
    Private Function GetKey() As String Implements IOptionsPage.GetKey
        Return "WellaLor.PanelSystem"
    End Function
End Class
