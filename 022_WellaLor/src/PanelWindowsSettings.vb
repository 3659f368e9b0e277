' A tabbed settings panel that loads each tab's registry-backed list view only on the first time
' that tab is selected. One Boolean field per tab records whether its load has already run.
' ResetDetectionFlags, which is also reached through IActivatable.Clear, allows every tab to load
' again. Before each load, AppState.ControlCheckCurrentState is set to a label for that tab. The
' PageChange event of each list view opens the matching Windows dialog through ShellExecute, Shell
' or Process.Start.
Imports System.Threading

Friend Class PanelWindowsSettings
    Inherits UserControl
    Implements IActivatable, IContainerEvents

    ''' <summary>
    ''' Each flag is False until its tab has been selected once and True from then on, until
    ''' ResetDetectionFlags sets it back to False.
    ''' </summary>
    Private bIsDetectFolderOptions As Boolean
    Private bIsDetectedSP As Boolean
    Private bIsDetectSM As Boolean
    Private bisDetectedVE As Boolean
    Private bIsDetectedIEAO As Boolean

#Region "Events"

    Private Sub PanelWindowsSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Fills the "{0}" placeholder in the intro text when the control loads.
        TBIntro.Text = TBIntro.Text.Replace("{0}", "http://site.example/downloads")
    End Sub

    Private Sub BTFO_Click() Handles WSEFO.PageChange
        ' The shell namespace path is opened with a null verb, so ShellExecute performs the
        ' default action for that path.
        Dim cmd As String = "::{21EC2020-3AEA-1069-A2DD-08002B30309D}\::{6DFD7C5C-2451-11d3-A299-00C04F8EF6AF}"
        ShellNative.ShellExecute(IntPtr.Zero, Nothing, cmd, Nothing, Nothing, ShowCommand.SW_SHOWNORMAL)
    End Sub

    Private Sub BTSP_Click() Handles WSESP.PageChange
        Dim cmd As String = "::{21EC2020-3AEA-1069-A2DD-08002B30309D}\::{0DF44EAA-FF21-4412-828E-260A8728E7F1}"
        ShellNative.ShellExecute(IntPtr.Zero, Nothing, cmd, Nothing, Nothing, ShowCommand.SW_SHOWNORMAL)
    End Sub

    Private Sub BTSM_Click() Handles WSESM.PageChange
        ' Opens the same namespace path as BTSP_Click.
        Dim cmd As String = "::{21EC2020-3AEA-1069-A2DD-08002B30309D}\::{0DF44EAA-FF21-4412-828E-260A8728E7F1}"
        ShellNative.ShellExecute(IntPtr.Zero, Nothing, cmd, Nothing, Nothing, ShowCommand.SW_SHOWNORMAL)
    End Sub

    Private Sub BTVE_Click() Handles WSEVE.PageChange
        ' The two cases cover every version value, so exactly one branch runs.
        Select Case SystemInfo.OsVersion
            Case Is < OsVersionLevel.Win10
                ' Shell returns without waiting for the window. The 500 ms pause gives the dialog
                ' time to appear before SendKeys sends "s" to whichever window has focus.
                Shell("rundll32.exe shell32.dll,Control_RunDLL sysdm.cpl,,3", AppWinStyle.NormalFocus) : Thread.Sleep(500)
                SendKeys.Send("s")
            Case Is >= OsVersionLevel.Win10
                Shell("SystemPropertiesPerformance.exe", AppWinStyle.NormalFocus)
        End Select
    End Sub

    Private Sub BTIEAO_Click() Handles WSEIEAO.PageChange
        ' Process.Start is given only the control panel file name and leaves it to the system to
        ' open it.
        Process.Start("inetcpl.cpl")
    End Sub

    Private Sub TC_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TC.SelectedIndexChanged
        ' Selecting ButSP for the first time sets bIsDetectedSP, sets the state label and loads
        ' the StartPanel key. Switching away and back to ButSP afterwards does nothing.
        If TC.SelectedTab Is ButFO Then
            If bIsDetectFolderOptions = False Then
                ' The flag is set before SetListView runs, so the tab is not loaded again even if
                ' that call fails, until the flags are reset.
                bIsDetectFolderOptions = True
                AppState.ControlCheckCurrentState = "DetectFolderOptions"
                ' No separator is added by this concatenation, so CurrentUserSoftware must end
                ' with a backslash. This is the only call that passes True.
                WSEFO.SetListView(RegistryPaths.CurrentUserSoftware & "Microsoft\Windows\CurrentVersion\explorer\Advanced\Folder", True)
            End If
        ElseIf TC.SelectedTab Is ButSP Then
            If bIsDetectedSP = False Then
                bIsDetectedSP = True
                AppState.ControlCheckCurrentState = "DetectStartPanel"
                WSESP.SetListView(RegistryPaths.CurrentUserSoftware & "Microsoft\Windows\CurrentVersion\explorer\StartMenu\StartPanel", False)
            End If
        ElseIf TC.SelectedTab Is ButSM Then
            If bIsDetectSM = False Then
                bIsDetectSM = True
                AppState.ControlCheckCurrentState = "DetectStartMenu"
                WSESM.SetListView(RegistryPaths.CurrentUserSoftware & "Microsoft\Windows\CurrentVersion\explorer\StartMenu\StartMenu", False)
            End If
        ElseIf TC.SelectedTab Is ButVE Then
            If bisDetectedVE = False Then
                bisDetectedVE = True
                AppState.ControlCheckCurrentState = "DetectVisualEffects"
                WSEVE.SetListView(RegistryPaths.CurrentUserSoftware & "Microsoft\Windows\CurrentVersion\explorer\VisualEffects", False)
            End If
        ElseIf TC.SelectedTab Is ButIEAO Then
            If bIsDetectedIEAO = False Then
                bIsDetectedIEAO = True
                AppState.ControlCheckCurrentState = "DetectedIEAO"
                WSEIEAO.SetListView(RegistryPaths.CurrentUserSoftware & "Microsoft\Internet Explorer\AdvancedOptions", False)
            End If
        End If
    End Sub

#End Region

#Region "Implement Interfaces"

    Private Sub IContainerEvents_ApplyText(ByVal Value As ToyArgs) Implements IContainerEvents.ApplyText
        ' Replace changes nothing when "{0}" is no longer in the text, so after the Load handler
        ' has run, this has an effect only if the placeholder has been put back.
        TBIntro.Text = TBIntro.Text.Replace("{0}", "http://site.example/Download")
    End Sub

    Private Sub IContainerEvents_ApplyTitle(ByVal Value As ToyArgs) Implements IContainerEvents.ApplyTitle

    End Sub

    Private Function GetName() As String Implements IContainerEvents.GetName
        Return "WellaLor.PanelSomeWindowsSettings"
    End Function

    ''' <summary>
    ''' After this call, the next selection of each tab runs its SetListView load again.
    ''' </summary>
    Public Sub ResetDetectionFlags()
        bIsDetectFolderOptions = False
        bIsDetectedSP = False
        bIsDetectSM = False
        bisDetectedVE = False
        bIsDetectedIEAO = False
    End Sub

    ''' <summary>
    ''' Only the load flags are reset here, and the list views keep their current items.
    ''' </summary>
    Private Sub ClearOut() Implements IActivatable.Clear
        ResetDetectionFlags()
    End Sub

    Public Sub SetActive(ByVal Value As Boolean) Implements IActivatable.SetActive

    End Sub

#End Region

End Class
