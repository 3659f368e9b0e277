Imports System.Text.RegularExpressions
Imports Microsoft.Win32

Namespace WellaLor
''' <summary>
''' What every panel shares: the registry paths (the "all users" ones follow alluser), the
''' program's folders and state, the registry and icon helpers, the bug report and the language
''' file's general words.
''' </summary>
Public Module MD
    ''' <summary>
    ''' Roots that the paths are built on; each ends with "\".
    ''' </summary>
    Public hkcu, hklmsw, controlset As String
    ''' <summary>
    ''' Keys of the current user, or of the machine while alluser is True (set by detectuser).
    ''' </summary>
    Public currentversion, policies, policiesexplorer, policiessystem, policiesNonEnum, nonenum, Comdlg32, uninstall, explorer, exploreradvanced, dontload, zone3, nsp As String
    Public windir, sysdir, ProgramFiles As String
    Public currentdir As String = Application.StartupPath
    Public name_version As String = My.Application.Info.Title & " " & My.Application.Info.Version.ToString(2)
    Public exc As String = "Bạn cần quyền Administrator để thay đổi setting này"
    Public xd As String = vbCrLf
    ''' <summary>
    ''' True while detection fills the controls, so their change events write nothing back.
    ''' </summary>
    Public Loading As Boolean
    ''' <summary>
    ''' The number of the setting a panel's detect is reading, shown when it fails.
    ''' </summary>
    Public currentsetting As Integer
    Public validpw As Boolean
    Public alluser As Boolean
    Public readlanguage As IO.StreamReader
    Public general() As String
    ''' <summary>
    ''' The left menu's buttons, in the order of Main.detect and PanelLeftMenu.
    ''' </summary>
    Public labels1() As String = {"System", "Memory", "Startup Shutdown", "Hardware", "Lung tung", "Context Menu", "Taskbar Startmenu", "Desktop Icon", "Logon", "Information", "Security", "Optimize Wizard", "Utilities", "Option"}
    ''' <summary>
    ''' The language file's sections, in the order of Main.loadalllanguage.
    ''' </summary>
    Public labels2() As String = {"Main", "System", "Memory", "Startup Shutdown", "Hardware", "Lung tung", "Context Menu", "Taskbar Startmenu", "Desktop Icon", "Logon", "Information", "Security", "Wizard", "Misc", "Option", "About", "Settings"}

    Sub New()
        detecthive()
        detectuser()
    End Sub

    Public Sub detectgeneral()
        windir = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
        sysdir = Environment.SystemDirectory
        ProgramFiles = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
    End Sub

    Public Sub detecthive()
        hkcu = "HKEY_CURRENT_USER\"
        hklmsw = "HKEY_LOCAL_MACHINE\SOFTWARE\"
        controlset = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\"
    End Sub

    Public Sub detectuser()
        If alluser Then
            currentversion = hklmsw & "Microsoft\Windows\CurrentVersion"
            dontload = currentversion & "\Control Panel\don't load"
        Else
            currentversion = hkcu & "Software\Microsoft\Windows\CurrentVersion"
            dontload = hkcu & "Control Panel\don't load"
        End If
        policies = currentversion & "\Policies"
        policiesexplorer = policies & "\Explorer"
        policiessystem = policies & "\System"
        policiesNonEnum = policies & "\NonEnum"
        nonenum = policiesNonEnum
        Comdlg32 = policies & "\Comdlg32"
        uninstall = policies & "\Uninstall"
        explorer = currentversion & "\Explorer"
        exploreradvanced = explorer & "\Advanced"
        nsp = explorer & "\HideDesktopIcons\NewStartPanel"
        zone3 = currentversion & "\Internet Settings\Zones\3"
    End Sub

#Region "Registry"
    ''' <summary>
    ''' The value, or default when the key or the value is missing.
    ''' </summary>
    Public Function getvalue(ByVal key As String, ByVal name As String, ByVal [default] As Object) As Object
        Return If(Shell.RegistryHelper.GetRawValue(key, name), [default])
    End Function
    ''' <summary>
    ''' A number from min to max; default when it is missing or out of range.
    ''' </summary>
    Public Function getvalue(ByVal key As String, ByVal name As String, ByVal [default] As Integer, ByVal min As Integer, ByVal max As Integer) As Integer
        Return Shell.RegistryHelper.GetIntInRange(key, name, [default], min, max)
    End Function
    ''' <summary>
    ''' A number from min to max, stored as a DWORD or as text (MenuShowDelay is text); default when
    ''' it is missing, outofrange when it is out of range.
    ''' </summary>
    Public Function getvalue(ByVal key As String, ByVal name As String, ByVal [default] As Integer, ByVal min As Integer, ByVal max As Integer, ByVal outofrange As Integer) As Integer
        Dim num As Integer = Shell.RegistryHelper.GetIntValue(key, name, [default])
        Return If(num < min OrElse num > max, outofrange, num)
    End Function
    Public Function openkey(ByVal path As String, Optional ByVal writable As Boolean = True) As RegistryKey
        Return Shell.RegistryHelper.OpenKeyWithAccess(path, writable)
    End Function
    Public Function createkey(ByVal path As String) As RegistryKey
        Return Shell.RegistryHelper.CreateKey(path)
    End Function
    Public Sub delvalue(ByVal key As String, ByVal name As String)
        Shell.RegistryHelper.DeleteValues(key, name)
    End Sub
    Public Function existvalue(ByVal key As String, ByVal name As String) As Boolean
        Return Shell.RegistryHelper.ValueExists(key, name)
    End Function
    ''' <summary>
    ''' Deletes the key with its subkeys; a missing key is passed over.
    ''' </summary>
    Public Sub delkeytree(ByVal path As String)
        Shell.RegistryHelper.DeleteKey(path)
    End Sub
    ''' <summary>
    ''' Deletes a key that has no subkeys; a missing key is passed over.
    ''' </summary>
    Public Sub delkey(ByVal path As String)
        Dim parent As RegistryKey = openkey(path.Remove(path.LastIndexOf("\")))
        If parent IsNot Nothing Then parent.DeleteSubKey(path.Substring(path.LastIndexOf("\") + 1), False)
    End Sub
#End Region

#Region "Files and icons"
    ''' <summary>
    ''' A file named in the registry, with its variables expanded and quotes dropped; a bare name
    ''' is looked for in the system folder, then in the Windows folder.
    ''' </summary>
    Public Function GetTruepath(ByVal s As String) As String
        s = Environment.ExpandEnvironmentVariables(s).Replace("""", "").Trim
        If s.Contains(":\") OrElse IO.File.Exists(s) Then Return s
        If IO.File.Exists(sysdir & "\" & s) Then Return sysdir & "\" & s
        If IO.File.Exists(windir & "\" & s) Then Return windir & "\" & s
        Return s
    End Function
    ''' <summary>
    ''' The program a command line starts ("rundll32.exe shell32.dll,..." gives rundll32.exe), or
    ''' "" when it names no .exe.
    ''' </summary>
    Public Function GetTrueexepath(ByVal s As String) As String
        Dim i As Integer = s.ToLower.IndexOf(".exe")
        If i < 0 Then Return ""
        Return GetTruepath(s.Substring(0, i + 4))
    End Function
    ''' <summary>
    ''' The full path of the program or library in a command line, or "" when it holds none.
    ''' </summary>
    Public Function getpath(ByVal s As String) As String
        Return Regex.Match(Environment.ExpandEnvironmentVariables(s), "[a-z]:\\[^""*?<>|]*?\.(exe|dll|cpl|com|scr)", RegexOptions.IgnoreCase).Value
    End Function
    ''' <summary>
    ''' The icon of "file,index" (or of the file's first icon), or default when it has none.
    ''' </summary>
    Public Function geticon(ByVal path As String, Optional ByVal [default] As Icon = Nothing) As Icon
        Dim index, handle As Integer, comma As Integer = path.LastIndexOf(",")
        If comma > 0 AndAlso Integer.TryParse(path.Substring(comma + 1), index) Then path = path.Remove(comma)
        path = GetTruepath(path)
        If existicon(path) AndAlso EI(path, index, handle, 0, 1) > 0 Then Return Icon.FromHandle(New IntPtr(handle))
        Return [default]
    End Function
    ''' <summary>
    ''' Whether the file holds icons (index -1 asks for their number).
    ''' </summary>
    Public Function existicon(ByVal file As String) As Boolean
        Return IO.File.Exists(file) AndAlso EI(file, -1, 0, 0, 0) > 0
    End Function
    Public Declare Auto Function EI Lib "shell32.dll" Alias "ExtractIconEx" (ByVal file As String, ByVal index As Integer, ByRef large As Integer, ByVal small As Integer, ByVal count As Integer) As Integer
    ''' <summary>
    ''' Opens Explorer on the file's folder with the file selected.
    ''' </summary>
    Public Sub browsefile(ByVal path As String)
        Process.Start("explorer.exe", "/select,""" & path & """")
    End Sub
    ''' <summary>
    ''' The shell rebuilds its icon cache when the icon size changes: it is changed by one and set
    ''' back, telling every window each time.
    ''' </summary>
    Public Sub rebuidIcon()
        Dim size As String = Reg.sis
        Reg.sis = CStr(CInt(size) + 1)
        SendMessageTimeout(New IntPtr(&HFFFF), &H1A, New IntPtr(&H2A), "WindowMetrics", 2, 5000, IntPtr.Zero)
        Reg.sis = size
        SendMessageTimeout(New IntPtr(&HFFFF), &H1A, New IntPtr(&H2A), "WindowMetrics", 2, 5000, IntPtr.Zero)
    End Sub
    Private Declare Auto Function SendMessageTimeout Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As String, ByVal flags As Integer, ByVal timeout As Integer, ByRef result As IntPtr) As IntPtr
#End Region

#Region "Layout and text"
    ''' <summary>
    ''' Leaves room at the start of a link label's text for its picture.
    ''' </summary>
    Public Sub addpic(ByRef text As String)
        text = "       " & text
    End Sub
    ''' <summary>
    ''' Places the panel 6 pixels right of its label, whose width follows the language.
    ''' </summary>
    Public Sub newlocation(ByVal pn As Control, ByVal lb As Control)
        pn.Location = New Point(lb.Location.X + lb.Width + 6, pn.Location.Y)
    End Sub
    ''' <summary>
    ''' "1F" gives 31.
    ''' </summary>
    Public Function doi16_10(ByVal hex As String) As Integer
        Return Convert.ToInt32(hex, 16)
    End Function
    ''' <summary>
    ''' The words that every panel uses (name, file, folder, add, delete, ...): the lines of the
    ''' [GENERAL] section of the chosen language file, up to the next section.
    ''' </summary>
    Public Function loadgeneralword() As String()
        Dim words As New List(Of String), line As String
        Using sr As IO.StreamReader = IO.File.OpenText(currentdir & "\Language\" & Reg.language & ".txt")
            Do : Loop Until sr.ReadLine.ToUpper = "[GENERAL]"
            line = sr.ReadLine
            Do Until line Is Nothing OrElse line.StartsWith("[")
                words.Add(line.Replace("{ENTER}", xd))
                line = sr.ReadLine
            Loop
        End Using
        Return words.ToArray
    End Function
    ''' <summary>
    ''' Adds the error to bugs.txt in the program's folder (Main.loi asks the user to send it).
    ''' </summary>
    Public Sub reportbug(ByVal where As String, ByVal ex As Exception)
        IO.File.AppendAllText(currentdir & "\bugs.txt", Now & " " & name_version & " " & where & xd & ex.ToString & xd & xd)
    End Sub
#End Region
End Module
End Namespace
