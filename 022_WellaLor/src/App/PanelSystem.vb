' Connects entries of SystemHelper.Tweaks to form controls and adds two actions for the Windows
' Prefetch folder. On Load, each tweak is passed to SettingsCollection.a with its controls: either
' one check box, or a selector together with a button and a label or group box. Combo-box handlers
' turn the selected index into a number and put it in the matching numeric up-down. The IPanelHost
' members return a fixed panel name and bind two of the combo boxes.
Namespace App
Partial Friend Class PanelSystem
    Implements IPolicy, c.IPanelHost

    ''' <summary>
    ''' The designer setup runs first, so ActionPanel1 and the other controls exist before
    ''' ActionPanel1's members are called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ActionPanel1.d()
        ActionPanel1.c()
    End Sub

#Region "IActionX"

    ''' <summary>
    ''' This runs on Load, after the constructor, so every control passed below already exists. Most
    ''' tweaks pass a single check box, while the rest also pass their button and their label or
    ''' group box.
    ''' </summary>
    Private Sub LoadKryptonCheckBoxX(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        SettingsCollection.a(SystemHelper.Tweaks.bkj, CBdpe)

        SettingsCollection.a(SystemHelper.Tweaks.bkr, CBlsc)

        SettingsCollection.a(SystemHelper.Tweaks.bkp, CBbof)

        SettingsCollection.a(SystemHelper.Tweaks.bko, CBaud)

        SettingsCollection.a(SystemHelper.Tweaks.bkm, CBar)

        SettingsCollection.a(SystemHelper.Tweaks.bkq, CBcrash)

        SettingsCollection.a(SystemHelper.Tweaks.bkn, CBars)

        SettingsCollection.a(SystemHelper.Tweaks.bkl, CBaet)

        SettingsCollection.a(SystemHelper.Tweaks.bkk, CBaed)

        SettingsCollection.a(SystemHelper.Tweaks.bkt, CBeal)

        SettingsCollection.a(SystemHelper.Tweaks.bks, CBudma)

        SettingsCollection.a(SystemHelper.Tweaks.bku, CbBep, ButPrefetch, Lbep)

        SettingsCollection.a(SystemHelper.Tweaks.bkv, CbBEs, ButEs, LbEs)

        SettingsCollection.a(SystemHelper.Tweaks.bkw, CBd83nc)

        SettingsCollection.a(SystemHelper.Tweaks.bkx, CBdlau)

        SettingsCollection.a(SystemHelper.Tweaks.bky, CBNdc)

        SettingsCollection.a(SystemHelper.Tweaks.bkz, CBNde) 'Cho phep su dung khong nhan EFS.dll

        SettingsCollection.a(SystemHelper.Tweaks.bla, CBNepf)

        SettingsCollection.a(SystemHelper.Tweaks.blb, CbBmft, Butmft, Lbmft) 'MFT tren phan vung NTFS

        SettingsCollection.a(SystemHelper.Tweaks.blc, CBdsvdm) 'Moi program 16bit se nam 1 virtualdos/2

        SettingsCollection.a(SystemHelper.Tweaks.bld, NUDSldc, Butsldc, GBsldc)

        SettingsCollection.a(SystemHelper.Tweaks.ble, NUDIopll, Butipll, LbIopll)

        SettingsCollection.a(SystemHelper.Tweaks.blf, NUDCdfsCs, Butcdcs, Lbcdcs)

        SettingsCollection.a(SystemHelper.Tweaks.blg, NUDCdfsP, Butcdp, Lbcdp)


    End Sub

#End Region

#Region "IBase"

    Private Sub ReadValue() Implements IPolicy.ReadValue

    End Sub

    Private Sub ButPrefetchDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButPrefetchDel.Click
        ' The path is built the same way as the one the open button checks.
        c.FileHelper.d(String.Concat(RegistryRedirector.WindowsFolderPath, "\Prefetch"), True)
    End Sub

    Private Sub ButPrefetchOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButPrefetchOpen.Click
        ' The check keeps Process.Start, which opens a directory through the shell, from being
        ' given a folder that does not exist.
        If System.IO.Directory.Exists(String.Concat(RegistryRedirector.WindowsFolderPath, "\Prefetch")) Then
            System.Diagnostics.Process.Start(String.Concat(RegistryRedirector.WindowsFolderPath, "\Prefetch"))
        End If
    End Sub

    Private Sub WriteValue(ByVal value As Boolean) Implements IPolicy.WriteValue

    End Sub

#End Region

    Private Sub CbBsldc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBsldc.SelectedIndexChanged
        ' The preset at the chosen index is copied into the numeric field, so the list order must
        ' match the order of Presets.
        NUDSldc.Value = SystemHelper.Tweaks.bld.Presets(CbBsldc.SelectedIndex)
    End Sub

    Private Sub CbBIopll_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBIopll.SelectedIndexChanged
        ' Index 0 is set to 0 directly. Otherwise the value is 32 times a power of two, divided by
        ' four: index 1 gives 64\4 = 16, and index 3 gives 256\4 = 64.
        If CbBIopll.SelectedIndex = 0 Then
            NUDIopll.Value = 0
        Else
            NUDIopll.Value = CLng(32 * 2 ^ CbBIopll.SelectedIndex) \ 4
        End If
    End Sub

    Private Sub CbBcdcs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBcdcs.SelectedIndexChanged
        ' The value doubles with each step: index 0 gives 512, and index 2 gives 2048. CDec turns
        ' the Double result into the Decimal that Value expects.
        NUDCdfsCs.Value = CDec(512 * 2 ^ CbBcdcs.SelectedIndex)

    End Sub

    Private Sub CbBcdp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBcdp.SelectedIndexChanged
        ' The value rises in linear steps of 512: index 0 gives 0, and index 3 gives 1536.
        NUDCdfsP.Value = CbBcdp.SelectedIndex * 512
    End Sub

#Region "IActionC"

    Private Sub BindPanel(ByVal state As c.PanelState) Implements c.IPanelHost.b

        ' These are the two selectors that the Load handler registered with their own buttons and
        ' labels.
        c.ControlBinder.a(CbBep, CbBEs)

    End Sub

    Private Sub ReleasePanel(ByVal state As c.PanelState) Implements c.IPanelHost.a

    End Sub

    Private Function GetPanelName() As String Implements c.IPanelHost.a
        Return "WellaLor.PanelSystem"
    End Function

#End Region

End Class
End Namespace
