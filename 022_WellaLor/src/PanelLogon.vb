' Shows logon settings and the local user accounts, and builds logon-hour limits passed to net
' user. On load, each logon setting is linked to the controls that show it. ApplyTweaks rebuilds
' the account list. That list is read from a string array cached under HKCU, or, when no cache
' exists, queried through WMI and then cached. Each account's check box mirrors its value under
' the Winlogon SpecialAccounts\UserList key. TCdone keeps the refresh from writing those values
' back. Lines added by Butltadd to TBlt follow the exact format that Butltok parses into a /time:
' argument.
Partial Friend Class PanelLogon
    Implements IActivatable, IOptionsPage

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.BannerControl1.ApplyCommonText()
        Me.BannerControl1.ApplyLayout()
        ' Setting SelectedIndex to 0 throws when a combo box has no items, so both combo boxes
        ' need their items before this runs.
        CbBdate1.SelectedIndex = 0
        CbBdate2.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' True only while RefreshListView fills LVuser, so LVuser_ItemCheck ignores the Checked
    ''' changes made by that fill and writes nothing to the registry.
    ''' </summary>
    Private TCdone As Boolean
    ''' <summary>
    ''' Indexed by a day's position in CbBdate1 or CbBdate2, so its order must match the order of
    ''' the combo box items.
    ''' </summary>
    Private daynames() As String = {"M", "T", "W", "Th", "F", "Sa", "Su"}

    ''' <summary>
    ''' Each Link call pairs one setting with the control that displays it, plus any extra controls
    ''' passed with it.
    ''' </summary>
    Private Sub PanelLogon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        TweakBinder.Link(AppSettings.HardwareTweaks.LegalNoticeCaption, TBlnc, ButLnc)
        TweakBinder.Link(AppSettings.HardwareTweaks.LegalNoticeText, TBlnt, ButLnt)
        TweakBinder.Link(AppSettings.HardwareTweaks.UseWelcomeScreen, CBlt)
        TweakBinder.Link(AppSettings.HardwareTweaks.FastUserSwitching, CBams)
        TweakBinder.Link(AppSettings.HardwareTweaks.ShutdownWithoutLogon, CBswl)
        TweakBinder.Link(AppSettings.HardwareTweaks.ShutdownWithoutLogon2, CBswl2)
        TweakBinder.Link(AppSettings.HardwareTweaks.DontDisplayLastUserName, CBddlun)
        TweakBinder.Link(AppSettings.HardwareTweaks.StatusMessages, CbBls, Butls)
        TweakBinder.Link(AppSettings.HardwareTweaks.LogonBackground, TBlbg, ButLbg)
        TweakBinder.Link(AppSettings.HardwareTweaks.LogonPrompt, TBlp, ButLp)
        TweakBinder.Link(AppSettings.HardwareTweaks.WelcomeCaption, TBwc, Butwc)
        TweakBinder.Link(AppSettings.HardwareTweaks.ShutdownReasonUI, CBsrui)
        TweakBinder.Link(AppSettings.HardwareTweaks.AutoAdminLogon, CBaal)
        TweakBinder.Link(AppSettings.HardwareTweaks.DefaultUserName, TBdun)
        TweakBinder.Link(AppSettings.HardwareTweaks.DefaultPassword, TBdp)
        TweakBinder.Link(AppSettings.HardwareTweaks.DefaultDomainName, TBddn)
        TweakBinder.Link(AppSettings.HardwareTweaks.ForceAutoLogon, CBfal)
        TweakBinder.Link(AppSettings.HardwareTweaks.IgnoreShiftOverride, CBiso)
        TweakBinder.Link(AppSettings.HardwareTweaks.AutoLogonCount, NUDalc, Butalc, LbAlc)
    End Sub

#Region "Logon screen - IActivatable"

    Sub ApplyTweaks() Implements IActivatable.ApplyTweaks
        ' Status is set before the refresh, because the WMI query inside it can take up to 30
        ' seconds.
        AppSettings.Status = "DetectUsers"
        RefreshListView()
    End Sub

    Sub ApplyTweaks(ByVal value As Boolean) Implements IActivatable.ApplyTweaks
    End Sub
#End Region

    ''' <summary>
    ''' Shared by several buttons. Each one records its own name as the status, and only Butaal does
    ''' more.
    ''' </summary>
    Private Sub KryptonButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butls.Click, ButLbg.Click, Butwc.Click, ButLnc.Click, Butalc.Click, Butaal.Click
        Dim ctmp As Control
        ctmp = sender
        AppSettings.Status = ctmp.Name
        Select Case ctmp.Name
            Case Butaal.Name
                ' The user name is checked first, so a password mismatch is reported only once a
                ' name has been entered.
                If TBdun.TextLength = 0 Then
                    AppSettings.ErrorProvider1.SetError(TBdun, 0)
                ElseIf TBdp.Text <> TBdp1.Text Then
                    AppSettings.ErrorProvider1.SetError(TBdp, 2)
                Else
                    ' Earlier errors are cleared only when both checks pass, and then the three
                    ' auto-logon values are written together.
                    AppSettings.ErrorProvider1.Clear()
                    AppSettings.HardwareTweaks.DefaultUserName.SetValue(TBdun.Text)
                    AppSettings.HardwareTweaks.DefaultPassword.SetValue(TBdp.Text)
                    AppSettings.HardwareTweaks.DefaultDomainName.SetValue(TBddn.Text)
                End If
        End Select
    End Sub

    Private Sub Butlbg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLbgSl.Click
        ' The chosen path only fills TBlbg, and nothing is written here.
        OpenFileDialog1.Filter = "*.BMP|*.BMP"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            TBlbg.Text = OpenFileDialog1.FileName
        End If

    End Sub

    Private Sub RefreshListView()

        ' Any Checked value set below raises ItemChecked, and this flag makes that handler return
        ' early until it is reset at the end.
        Me.TCdone = True
        Me.LVuser.Items.Clear()
        Me.CbBacc.Items.Clear()
        Me.ImageList1.Images.Clear()
        Try
            ' Index 0 (error icon) marks disabled accounts and index 1 marks enabled ones, as used
            ' by ImageIndex below.
            Me.ImageList1.Images.Add(SystemIcons.Error)
            Me.ImageList1.Images.Add(SystemIcons.Information)
        Catch
        End Try
        Dim strUserDisabled() As String
        ' Outside live mode the real account list is shown. In live mode only fixed Administrator
        ' and Guest rows appear.
        If RegistryHelper2.IsLiveMode = False Then
            ' The cast gives Nothing when the cached value is absent, and only that case triggers
            ' the WMI query.
            strUserDisabled = CType(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\CachedSettings", "UserAccounts", Nothing), String())
            If strUserDisabled Is Nothing Then
                Dim strl As New List(Of String)
                Try
                    Dim MOS As New System.Management.EnumerationOptions
                    MOS.Timeout = New TimeSpan(0, 0, 30)
                    Dim GOS As New System.Management.ObjectGetOptions
                    GOS.Timeout = New TimeSpan(0, 0, 30)

                    Dim MO As Management.ManagementObject
                    Dim MC As New System.Management.ManagementClass("Win32_UserAccount", GOS)
                    For Each MO In MC.GetInstances(MOS)
                        ' Stores one entry per account as Name, FullName and Disabled joined by
                        ' line feeds, for example a disabled Guest with no full name becomes
                        ' "Guest", "", "True" joined that way.
                        strl.Add(MO("Name") & Convert.ToChar(10) & MO("FullName") & Convert.ToChar(10) & MO("Disabled"))
                    Next
                Catch ex As Exception
                    BinaryFlagReader.TraceDebug("DetectUser", ex)
                    MessageBox.Show(ex.Message, "Error in getting UserAccounts")
                End Try
                ' The array is cached even after a failed or partial query, so later refreshes
                ' read what was stored here.
                strUserDisabled = strl.ToArray
                Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\CachedSettings", "UserAccounts", strUserDisabled)

            End If

            If Not strUserDisabled Is Nothing AndAlso strUserDisabled.Length <> 0 Then
                Dim ListViewItem1 As ListViewItem
                Dim tS_UserAccountDSR() As String
                Dim DisplayName, Username, DisableName As String
                For Each strAccount As String In strUserDisabled
                    ' Splits an entry back into the three fields built above. An entry with fewer
                    ' than three fields would fail on the indexing below.
                    tS_UserAccountDSR = strAccount.Split(Convert.ToChar(10))
                    Username = tS_UserAccountDSR(0)
                    DisplayName = tS_UserAccountDSR(1)
                    DisableName = tS_UserAccountDSR(2)
                    ListViewItem1 = Me.LVuser.Items.Add(Username)
                    ListViewItem1.SubItems.Add(DisplayName)
                    ListViewItem1.SubItems.Add(DisableName)
                    ' The string "True" or "False" converts implicitly to Boolean.
                    If DisableName Then ListViewItem1.ImageIndex = 0 Else ListViewItem1.ImageIndex = 1
                    ' A checked item means a registry value of 1. When no value exists,
                    ' Administrator and HelpAssistant default to 0 (unchecked) and every other
                    ' account defaults to 1 (checked).
                    Select Case Username.ToLower
                        Case "administrator", "helpassistant"
                            ListViewItem1.Checked = RegistryHelper2.GetValue(RegistryHelper2.SoftwareKey & "Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", Username, 0) = 1
                        Case Else
                            ListViewItem1.Checked = RegistryHelper2.GetValue(RegistryHelper2.SoftwareKey & "Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", Username, 1) = 1
                    End Select
                    ' The case-insensitive compare keeps Administrator out of the account list
                    ' used by the logon-hour buttons.
                    If String.Compare(Username, "Administrator", True) <> 0 Then Me.CbBacc.Items.Add(Username)
                Next
                Me.CbBacc.SelectedIndex = 0
            End If
        Else
            Me.LVuser.Items.Add("Administrator").Checked = RegistryHelper2.GetValue(RegistryHelper2.SoftwareKey & "Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", "Administrator", 0) = 1
            Me.LVuser.Items.Add("Guest").Checked = RegistryHelper2.GetValue(RegistryHelper2.SoftwareKey & "Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", "Guest", 1) = 1
        End If
        Me.TCdone = False

    End Sub

    ''' <summary>
    ''' Writes 1 for a checked item and 0 for an unchecked one.
    ''' </summary>
    Private Sub LVuser_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LVuser.ItemChecked

        If TCdone = True Then Exit Sub
        If RegistryHelper2.IsLiveMode = False AndAlso e.Item.Text = AppSettings.CurrentUserName() AndAlso e.Item.Checked = False Then
            ' If the warning for unchecking the current user is cancelled, re-checking the item
            ' raises this event again, so both passes end up writing 1.
            If MessageBox.Show("!!!", "!!!", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) <> DialogResult.OK Then
                e.Item.Checked = True
            End If
        End If
        RegistryHelper2.SetValue(RegistryHelper2.SoftwareKey & "Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", e.Item.Text, AppSettings.BoolToInt(e.Item.Checked), False, Nothing)

    End Sub

    Private Sub Butltview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butltview.Click

        ' The /k switch keeps the console open, showing the net user output for the selected
        ' account.
        Shell("Cmd.exe /k Net.exe user """ & CbBacc.Text & """", AppWinStyle.NormalFocus)

    End Sub

    ''' <summary>
    ''' Each line must contain a comma, as Butltadd always produces. For example, if the first day
    ''' is item 0 and the second is item 4, the line "X - Y , 8:0 - 17:30" becomes "M-F,8:0-17:30;".
    ''' The lines are joined and the last semicolon is trimmed.
    ''' </summary>
    Private Sub Butltok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butltok.Click

        Dim strtime As String = ""

        Dim tF, tt, tt2 As String
        Dim tsi, lsi As Integer
        For Each tStr As String In TBlt.Lines
            tsi = tStr.IndexOf(",")
            tF = tStr.Substring(0, tsi)
            lsi = tF.IndexOf("-")
            ' A hyphen at position 0, or no hyphen at all, is treated as a single day.
            If lsi > 0 Then
                tt = tF.Substring(0, lsi).Trim(" "c)
                tt2 = tF.Substring(lsi + 1).Trim(" "c)
                strtime &= daynames(Me.CbBdate1.Items.IndexOf(tt)) & "-" & daynames(Me.CbBdate2.Items.IndexOf(tt2))
            Else
                strtime &= daynames(Me.CbBdate1.Items.IndexOf(tF.Trim(" "c)))
            End If
            ' Keeps the text from the comma onward with all spaces removed, leaving just the time
            ' range.
            strtime &= (tStr.Substring(tsi).Replace(" ", "")) & ";"

        Next

        strtime = strtime.TrimEnd(";"c)
        Shell("Net.exe user """ & CbBacc.Text & """ /time:" & strtime, AppWinStyle.Hide)

    End Sub

    Private Sub Butltcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butltcancel.Click
        ' The value all lifts every logon-hour limit on the selected account.
        Shell("Net.exe user """ & CbBacc.Text & """ /time:all", AppWinStyle.Hide)

    End Sub

    Private Sub Butltclean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butltclean.Click
        TBlt.Clear()

    End Sub

    Private Sub Butltadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butltadd.Click
        Dim strt As String = Me.CbBdate1.Text
        If CBltto.Checked Then strt &= " - " & Me.CbBdate2.Text
        ' Minutes are not zero-padded, for example 8:0. Butltok copies the times exactly as
        ' written.
        strt &= " , " & CStr(NUDhour1.Value) & ":" & CStr(NUDmin1.Value) & " - " & CStr(NUDhour2.Value) & ":" & CStr(NUDmin2.Value)
        ' A newline is added only before lines after the first, so TBlt.Lines gets no empty entry
        ' from this button.
        If TBlt.TextLength = 0 Then TBlt.AppendText(strt) Else TBlt.AppendText(LogFormat.NewLine & strt)
    End Sub

#Region "IOptionsPage"

    ''' <summary>
    ''' CbBdate2 is refilled from CbBdate1 so both share the same day names and indexes for
    ''' daynames. TBlt is cleared because lines using the old names would no longer be found by
    ''' IndexOf.
    ''' </summary>
    Sub ApplyLanguage(ByVal state As PanelState) Implements IOptionsPage.ApplyLanguage
        Lbacc.Text = LVuser.Columns(0).Text
        CbBdate2.Items.Clear()
        For Each item As Object In CbBdate1.Items
            CbBdate2.Items.Add(item)
        Next
        CbBdate1.SelectedIndex = 0
        CbBdate2.SelectedIndex = 0
        TBlt.Clear()
    End Sub

    Sub SaveLanguage(ByVal state As PanelState) Implements IOptionsPage.SaveLanguage
    End Sub

    Function GetPageName() As String Implements IOptionsPage.GetPageName
        Return "WellaLor.PanelLogon"
    End Function
#End Region

End Class
