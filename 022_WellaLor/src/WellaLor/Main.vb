' Main form that starts the program, hosts every settings panel and offers tray and toolbar
' commands. On load it runs an optional password check, seeds default registry values, adds the
' panels, optionally loads a language file and asks each panel to detect its current state.
' Detection and language loading loop over panel arrays whose order must match the label arrays
' MD.labels1 and MD.labels2, since one index serves both. Language loading shares one forward-only
' reader, MD.readlanguage, across all panels.
Imports Microsoft.Win32
Namespace WellaLor
Public Class Main
    Public psystem As New PanelSystem
    Public pmemory As New PanelMemory
    Public pStartupShutdown As New PanelStartupShutdown
    Public pHardware As New PanelHardware
    Public plungtung As New PanelLungtung
    Public pContextMenu As New PanelContextMenu
    Public ptaskbarstartmenu As New PanelTaskbarStartmenu
    Public pdesktop As New PanelDesktop
    Public plogon As New PanelLogon
    Public pInformation As New PanelInformation
    Public pSecurity As New PanelSecurity
    Public poptimizewizard As New PanelWizard
    Public pUtilities As New PanelUtilities
    Public pOption As New PanelOption
    Public pAbout As New PanelAbout
    Public pLeftMenu As New PanelLeftMenu
    ''' <summary>
    ''' Error message template; {0} is replaced with the failing panel's label, and loadlanguage may
    ''' overwrite the text.
    ''' </summary>
    Public loi As String = "Có lỗi trong {0} . Làm ơn gởi cho tui tập tin 'bugs.txt' trong thư mục của chương trình"
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SplashScreen.Lb.Text = "Checking environment"
        ' A non-empty default value under this key is what turns on the password prompt; if
        ' MD.validpw is false afterwards, both windows close and loading stops.
        If MD.getvalue("HKEY_CLASSES_ROOT\CLSID\{26121986-8304-4010-1441-830414411455}", "", "") <> "" Then
            CheckPW.ShowDialog()
            If Not MD.validpw Then
                Me.Close()
                SplashScreen.Close()
                Exit Sub
            End If

        End If
        MD.detectgeneral()
        setdefaultvalue()
        If Not System.IO.Directory.Exists(MD.currentdir & "\Language") Then
            ' Without a Language folder no file can be read, so the built-in language is forced.
            Reg.language = "Việt Nam"
        End If

        '#Region "Layout"
        SplashScreen.Lb.Text = "Loading Graphic User Interface"
        'setup icon
        Me.Icon = My.Resources.RegToyicon
        NI.Icon = My.Resources.RegToyicon
        NI.Text = MD.name_version
        Me.Text = MD.name_version
        'setup background
        Call loadpanel()
        Call loadbackground()
        ' The built-in language needs no file; a named language whose file is missing falls back
        ' to it.
        If Reg.language <> "Việt Nam" Then
            If System.IO.File.Exists(MD.currentdir & "\Language\" & Reg.language & ".txt") Then
                SplashScreen.Lb.Text = "Loading language : " & Reg.language
                SplashScreen.Update()
                Call loadalllanguage()
            Else
                Reg.language = "Việt Nam"
            End If
        End If
        '#End Region
        'detech all
        SplashScreen.Lb.Text = "Initializing"
        ' Runs after the panels are added and the language is loaded, so panel state fills
        ' controls that already exist.
        Call detect()
        Me.SetProcessWorkingSetSize()
    End Sub

    Sub setdefaultvalue()
        ' Defaults are written only when the key is missing; an existing key is left untouched
        ' even if some values are absent.
        If MD.openkey("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor") Is Nothing Then
            Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor", "animate", "True")
            Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor", "BG", "default")
            Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor", "sound", "True")
            Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor", "Language", "Việt Nam")
            Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor", "registrybackup", MD.currentdir & "\RegistryBackup")
        End If
    End Sub

    Sub loadpanel()
        Me.Controls.Add(pLeftMenu)
        Me.Controls.Add(psystem)
        Me.Controls.Add(pmemory)
        Me.Controls.Add(pStartupShutdown)
        Me.Controls.Add(pHardware)
        Me.Controls.Add(plungtung)
        Me.Controls.Add(pContextMenu)
        Me.Controls.Add(ptaskbarstartmenu)
        Me.Controls.Add(pdesktop)
        Me.Controls.Add(plogon)
        Me.Controls.Add(pInformation)
        Me.Controls.Add(pSecurity)
        Me.Controls.Add(poptimizewizard)
        Me.Controls.Add(pUtilities)
        Me.Controls.Add(pOption)
        Me.Controls.Add(pAbout)
        ' The options panel is added after the other panels, and this call puts it on top, so it
        ' is the first panel shown.
        pOption.BringToFront()
    End Sub
    Sub detect()
        MD.detecthive()
        MD.detectuser()
        ' Leaves out poptimizewizard, pUtilities, pAbout and pLeftMenu. Element a must line up
        ' with MD.labels1(a), or errors get the wrong label. Each call is late bound through
        ' Object.
        Dim listpanel() As Object = New Object() {psystem, pmemory, pStartupShutdown, pHardware, plungtung, pContextMenu, ptaskbarstartmenu, pdesktop, plogon, pInformation, pSecurity, pOption}
        ' MD.Loading stays True while the panels set their controls, and is cleared afterwards.
        MD.Loading = True
        For a As Integer = 0 To listpanel.Length - 1
            ' Each panel is wrapped separately, so one failing panel is logged and shown without
            ' stopping the ones after it.
            Try
                listpanel(a).detect()
            Catch ex As Exception
                MD.reportbug(MD.labels1(a), ex)
                MessageBox.Show(loi.Replace("{0}", MD.labels1(a).ToUpper & "," & MD.currentsetting), "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        Next
        MD.Loading = False
    End Sub
    Sub loadalllanguage()
        MD.general = MD.loadgeneralword()
        MD.readlanguage = IO.File.OpenText(MD.currentdir & "\Language\" & Reg.language & ".txt")
        ' Order must follow both MD.labels2 and the order of sections in the language file. Each
        ' loadlanguage only scans forward, so a section placed earlier than the reader's position
        ' will not be found.
        Dim listpanel() As Object = New Object() {Me, psystem, pmemory, pStartupShutdown, pHardware, plungtung, pContextMenu, ptaskbarstartmenu, pdesktop, plogon, pInformation, pSecurity, poptimizewizard, pUtilities, pOption, pAbout, Setting}
        For a As Integer = 0 To listpanel.Length - 1
            Try
                listpanel(a).loadlanguage()
            Catch ex As Exception
                MessageBox.Show(loi.Replace("{0}", MD.labels2(a).ToUpper), "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MD.reportbug(MD.labels2(a), ex)
            End Try
        Next
        ' Closed once after all panels have read from it.
        MD.readlanguage.Close()
    End Sub
    Private Sub loadbackground()
        pOption.TBbg.Text = Reg.bg
        ' Any non-empty value checks the box, including the "default" value written by
        ' setdefaultvalue.
        If Reg.bg <> "" Then
            pOption.CBbg.Checked = True
        End If
    End Sub

    Private Sub Butrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butrefresh.Click
        detect()
    End Sub

    Private Sub Butrestartshell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butrestartshell.Click
        ' The Winlogon Shell value, for example "explorer.exe", becomes the process name
        ' "explorer". Every matching process is killed before the shell is started again.
        Dim fileshell As String = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "Shell", "")
        Dim r() As Process = System.Diagnostics.Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(fileshell))

        For a As Integer = 0 To r.Length - 1
            r(a).Kill()
        Next
        System.Diagnostics.Process.Start(fileshell)
    End Sub

    Private Sub Butexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butexit.Click
        Me.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub RestartShellToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestartShellToolStripMenuItem.Click
        ' The handler ignores its arguments, so Nothing is passed.
        Butrestartshell_Click(Nothing, Nothing)
    End Sub

    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        detect()
    End Sub

    Private Sub NI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NI.MouseDown
        ' A left click toggles between minimized and normal. Other buttons do nothing here.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
                Me.Refresh()
            Else
                Me.WindowState = FormWindowState.Minimized
            End If
        End If
    End Sub
    Sub loadlanguage()
        ' Skips lines until the [MAIN] marker. If the marker never comes, ReadLine returns Nothing
        ' and ToUpper throws, which the Try in loadalllanguage reports.
        Do Until MD.readlanguage.ReadLine.ToUpper = "[MAIN]"
        Loop
        ' After the marker, one line is skipped, then the error template and MD.exc are read.
        ' After that comes one line per context-menu item in item order; with three items, lines
        ' four to six after the marker become their texts.
        MD.readlanguage.ReadLine()
        loi = MD.readlanguage.ReadLine()
        MD.exc = MD.readlanguage.ReadLine()
        For a As Integer = 0 To CMS.Items.Count - 1
            CMS.Items.Item(a).Text = MD.readlanguage.ReadLine()
        Next
    End Sub
    Sub SetProcessWorkingSetSize()
        Try
            Dim objProcess As Process = Process.GetCurrentProcess()
            ' Passing -1 for both sizes asks Windows to trim as many pages as it can from the
            ' process working set. This overload binds to the kernel32 declaration below by its
            ' three-argument signature.
            SetProcessWorkingSetSize(objProcess.Handle, -1, -1)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Declare Auto Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal procHandle As IntPtr, ByVal min As Integer, ByVal max As Integer) As Boolean
End Class
End Namespace
