' A tabbed settings panel loads each tab's registry entries into that tab's editor the first time
' the tab is selected, and then skips it on later visits. A set of Boolean flags records which
' tabs have loaded, and ResetDetectionFlags clears them all so the next selection reads the
' registry again. Each editor's Run event opens the matching Windows settings dialog or control
' panel. The intro text has its "{0}" placeholder filled both on Load and on IPanelHost.Leave.
Imports c
Imports c.a
Imports c.a.a
Namespace App
Friend NotInheritable Class SomeWindowsSettingsPanel
    Implements IPolicy, IPanelHost

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub SomeWindowsSettingsPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Replace substitutes every "{0}" occurrence, and if the placeholder is absent the text is
        ' left unchanged.
        TBIntro.Text = TBIntro.Text.Replace("{0}", "http://downloads.example/download.html")
    End Sub

    ''' <summary>
    ''' There is one flag per lazily loaded tab, set to True as soon as that tab's load starts,
    ''' whatever the outcome.
    ''' </summary>
    Private DetectedFolderOptions As Boolean
    Private DetectedStartPanel As Boolean
    Private DetectedStartMenu As Boolean
    Private DetectedVisualEffects As Boolean
    Private DetectedIEAO As Boolean
    ''' <summary>
    ''' As the IPolicy.ReadValue implementation, this method does no reading itself. It only clears
    ''' the flags, so the tab currently shown is reloaded only when it is selected again.
    ''' </summary>
    Public Sub ResetDetectionFlags() Implements IPolicy.ReadValue
        DetectedFolderOptions = False
        DetectedStartPanel = False
        DetectedStartMenu = False
        DetectedVisualEffects = False
        DetectedIEAO = False
    End Sub

    Public Sub WriteValue(ByVal value As Boolean) Implements IPolicy.WriteValue
    End Sub
    ''' <summary>
    ''' The flag is set before LoadEntries runs, so a tab is read at most once until
    ''' ResetDetectionFlags, even if the read fails. The general tab has no branch and reads
    ''' nothing.
    ''' </summary>
    Private Sub TC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TC.SelectedIndexChanged
        If Me.TC.SelectedTab Is ButFO Then
            If DetectedFolderOptions = False Then
                DetectedFolderOptions = True
                ' Each branch assigns its own LogPath value immediately before its LoadEntries
                ' call.
                SystemHelper.LogPath = "DetectFolderOptions"
                ' Each key path is RegistryRedirector.LocalMachineSoftware concatenated with a
                ' relative subkey. This tab is the only one that passes True as the second
                ' argument.
                WSEFO.LoadEntries(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\explorer\Advanced\Folder", True)
            End If
        ElseIf Me.TC.SelectedTab Is ButSP Then
            If DetectedStartPanel = False Then
                DetectedStartPanel = True
                SystemHelper.LogPath = "DetectStartPanel"
                WSESP.LoadEntries(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\explorer\StartMenu\StartPanel", False)
            End If
        ElseIf Me.TC.SelectedTab Is ButSM Then
            If DetectedStartMenu = False Then
                DetectedStartMenu = True
                SystemHelper.LogPath = "DetectStartMenu"
                WSESM.LoadEntries(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\explorer\StartMenu\StartMenu", False)
            End If
        ElseIf Me.TC.SelectedTab Is ButVE Then
            If DetectedVisualEffects = False Then
                DetectedVisualEffects = True
                SystemHelper.LogPath = "DetectVisualEffects"
                WSEVE.LoadEntries(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\explorer\VisualEffects", False)
            End If
        ElseIf Me.TC.SelectedTab Is ButIEAO AndAlso DetectedIEAO = False Then
            DetectedIEAO = True
            SystemHelper.LogPath = "DetectedIEAO"
            WSEIEAO.LoadEntries(RegistryRedirector.LocalMachineSoftware & "Microsoft\Internet Explorer\AdvancedOptions", False)
        End If
    End Sub

#Region "Method"
    Private Sub ToFolderOptions() Handles WSEFO.Run
        Global.Shell.ShellHelper.StartProcess(Nothing, "::{21EC2020-3AEA-1069-A2DD-08002B30309D}\::{6DFD7C5C-2451-11d3-A299-00C04F8EF6AF}", Nothing, Global.Shell.a.a.ProcessPriority.Normal, ProcessPriorityClass.Normal)
    End Sub

    Private Sub ToStartPanel() Handles WSESP.Run
        Global.Shell.ShellHelper.StartProcess(Nothing, "::{21EC2020-3AEA-1069-A2DD-08002B30309D}\::{0DF44EAA-FF21-4412-828E-260A8728E7F1}", Nothing, Global.Shell.a.a.ProcessPriority.Normal, ProcessPriorityClass.Normal)
    End Sub

    Private Sub ToStartMenu() Handles WSESM.Run
        Global.Shell.ShellHelper.StartProcess(Nothing, "::{21EC2020-3AEA-1069-A2DD-08002B30309D}\::{0DF44EAA-FF21-4412-828E-260A8728E7F1}", Nothing, Global.Shell.a.a.ProcessPriority.Normal, ProcessPriorityClass.Normal)
    End Sub

    Private Sub ToVisualEffects() Handles WSEVE.Run
        ' The two Case ranges, below 4 and 4 or above, cover every version value, so exactly one
        ' launch path runs.
        Select Case Global.Shell.SystemInfo.CurrentWindowsVersion
            Case Is < 4
                Interaction.Shell("rundll32.exe shell32.dll,Control_RunDLL sysdm.cpl,,3", AppWinStyle.NormalFocus)
                ' The 500 ms pause gives the dialog time to open before the "s" keystroke is sent
                ' to whichever window has focus.
                Threading.Thread.Sleep(500)
                SendKeys.Send("s")
            Case Is >= 4
                Interaction.Shell("SystemPropertiesPerformance.exe", AppWinStyle.NormalFocus)
        End Select
    End Sub

    Private Sub ToIEAO() Handles WSEIEAO.Run
        System.Diagnostics.Process.Start("inetcpl.cpl")
    End Sub

#End Region
    Private Sub LoadPanel(ByVal state As PanelState) Implements IPanelHost.Leave
        ' After the first replacement no "{0}" remains, so this call changes nothing unless the
        ' text has been reset in between.
        TBIntro.Text = TBIntro.Text.Replace("{0}", "http://downloads.example/download.html")

    End Sub

    Private Sub UnloadPanel(ByVal state As PanelState) Implements IPanelHost.Visit
    End Sub

    ''' <summary>
    ''' The same fixed string is returned for every instance.
    ''' </summary>
    Private Function GetTitle() As String Implements IPanelHost.GetName
        Return "WellaLor.PanelSomeWindowsSettings"
    End Function
End Class
End Namespace
