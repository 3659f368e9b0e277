' Presents startup and shutdown settings. On load it binds each tweak from AppState either to a
' numeric box, a button and a label, or to a check box. On activation it resolves the boot drive
' and then loads boot.ini from it. The boot drive comes from a registry cache, or from a WMI query
' when the cache is empty, and is kept in bootini_directory with a trailing backslash. The open
' and apply actions build the boot.ini path from that field, so until Activate runs the path is
' just boot.ini.
Imports System.Management
Imports Microsoft.Win32

Partial Class StartupShutdownPanel

    Implements IActivatable, IContainerEvents
    ''' <summary>
    ''' Drive root such as "C:\"; it is empty until Activate sets it.
    ''' </summary>
    Private bootini_directory As String = String.Empty
    Private lasttimeout As Integer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.LVboot.Resize()
        Me.LVboot.Render()
    End Sub

    Private Sub StartupShutdownPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Numeric tweaks get a value box, an apply button and a label, while on/off tweaks get a
        ' single check box.
        TweakBinder.Bind(AppState.Tweaks.AutoChkTimeout, Me.NUDact, Me.Butact, Me.Lbact)
        TweakBinder.Bind(AppState.Tweaks.ReportBootOk, Me.CBrbo)
        TweakBinder.Bind(AppState.Tweaks.ClearPageFileAtShutdown, Me.CBcpf)
        TweakBinder.Bind(AppState.Tweaks.HungAppTimeout, Me.NUDHat, Me.Buthat, Me.Lbhat)
        TweakBinder.Bind(AppState.Tweaks.WaitToKillAppTimeout, Me.NUDKat, Me.Butkat, Me.Lbkat)
        TweakBinder.Bind(AppState.Tweaks.WaitToKillServiceTimeout, Me.NUDKst, Me.Butkst, Me.Lbkst)
        TweakBinder.Bind(AppState.Tweaks.HungLogonSessionTimeout, Me.NUDSst, Me.ButSst, Me.LbSst)
        TweakBinder.Bind(AppState.Tweaks.PowerDownAfterShutdown, Me.CBpdasd)
        TweakBinder.Bind(AppState.Tweaks.SkipAutoChk, Me.CBbe)
    End Sub

    Private Sub Activate() Implements IActivatable.Activate
        ' The drive must be resolved first, because LoadBootIni reads the file from
        ' bootini_directory.
        AppState.CurrentAction = "ReadBootIni"
        bootini_directory = Me.GetBootPartition()
        Me.LoadBootIni()
    End Sub

#Region "Read && apply boot_timeout"

    Private Function GetBootPartition() As String
        Dim cache As String = _
      RegistryPaths.GetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\CachedSettings", "BootPartition", String.Empty)

        ' An empty cache means no earlier lookup stored a drive, so WMI is queried; otherwise the
        ' cached root is returned without touching WMI.
        If cache.Length = 0 Then

            Dim str As String
            Try

                Dim mgmtClass As New ManagementClass("Win32_DiskPartition")
                Dim options As New EnumerationOptions()
                ' Caps the partition enumeration at 30 seconds.
                options.Timeout = New TimeSpan(0, 0, 30)
                Dim disk As ManagementObject
                For Each disk In mgmtClass.GetInstances(options)
                    If CBool(disk("BootPartition")) Then
                        Dim logical As ManagementObject
                        ' The first logical disk on the boot partition wins. Its caption, for
                        ' example "C:", becomes "C:\", is cached and returned, and Exit Try skips
                        ' the default below.
                        For Each logical In disk.GetRelated("Win32_LogicalDisk")
                            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\CachedSettings", "BootPartition", logical("Caption") & "\")
                            str = logical("Caption") & "\"
                            Exit Try
                        Next
                    End If

                Next

                ' Reached only when no partition reports BootPartition as true. This default is
                ' not cached, so the next call queries WMI again.
                str = "C:\"
            Catch e As Exception
                PathHelper.ErrorLogging("GetBootPartition", e)
                MessageBox.Show(e.Message, "Error in getting boot partition")
                ' On failure the default is cached, so later calls skip WMI while that registry
                ' value stays set.
                Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\CachedSettings", "BootPartition", "C:\")
                str = "C:\"
            End Try
            Return str
        Else
            Return cache
        End If
    End Function

#End Region
#Region "handy butt"
    Private Sub Butbootini_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butbootini.Click

        Try
            ' Opens the file with its shell association, and any failure, such as a missing file,
            ' is shown in a message box.
            Process.Start(bootini_directory & "boot.ini")
        Catch E6 As Exception
            MessageBox.Show(E6.Message)
        End Try
    End Sub

    Private Sub Butmsconfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butmsconfig.Click
        Process.Start("msconfig.exe")
    End Sub
#End Region

    Private Sub petate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butboottime.Click
        Me.apply()
    End Sub

    Private Sub apply()
        ' Passes the path, the "boot loader" section, the "timeout" key and the box value as text;
        ' for example, 30 is passed as "30".
        IconLoader.WriteString(bootini_directory & "boot.ini", "boot loader", "timeout", NUDboottime.Value.ToString)
        lasttimeout = Me.NUDboottime.Value
    End Sub

    Private Sub Deactivate(ByVal force As Boolean) Implements IActivatable.Deactivate
    End Sub

    Private Sub ContainerClosing(ByVal args As ToyArgs) Implements IContainerEvents.ContainerClosing
    End Sub

    Private Sub ContainerShown(ByVal args As ToyArgs) Implements IContainerEvents.ContainerShown
    End Sub

    ''' <summary>
    ''' Returns a fixed key that identifies this panel to its container.
    ''' </summary>
    Private Function GetKey() As String Implements IContainerEvents.GetKey
        Return "WellaLor.PanelStartupShutdown"
    End Function

End Class
