' Holds program-wide helpers and settings: user-facing message strings, error reporting,
' balloon-tip help for tweaks, lookup of shell folder paths, and several options stored in the
' program's settings registry key. The option properties read their data back from the registry on
' every get. ForceSetValue, ConvertToExpandableString and IngoreWindowsVersion also copy the new
' value into RegistryRedirector or Tweaks when set. LogPath and Tweaks must be assigned before
' ShowError logs anything or before HandleRightClick or the IngoreWindowsVersion setter runs.
Namespace App
    Friend Module SystemHelper
        ''' <summary>
        ''' {0} is the slot for a String.Format argument.
        ''' </summary>
        Public ErrorFormat As String = "Có lỗi trong {0} . Làm ơn gởi tui tập tin 'bugs.txt' trong thư mục của chương trình"
        Public NoPermissionMessage As String = "Bạn không có quyền hạn để thay đổi giá trị này"
        Public UnknownErrorMessage As String = "1 lỗi đã xảy ra , làm ơn gởi tui tập tin 'bugs.txt' trong thư mục của chương trình"
        
        Public ConfigStore As New WellaLor.BrowseIcon
        Public ReadOnly ResourceCache As New Global.c.c.ErrorNotifier

        Public Enum ShellFolder As Integer
            Common_Administrative_Tools
            Common_AppData
            Common_Desktop
            Common_Documents
            Common_Favorites
            Common_Programs
            Common_Start_Menu
            Common_Startup
            Common_Templates
            CommonMusic
            CommonPictures
            CommonVideo

            Administrative_Tools
            AppData
            Cache
            CD_Burning
            Cookies
            Desktop
            Favorites
            Fonts
            History
            Local_AppData
            Local_Settings
            My_Music
            My_Pictures
            My_Video
            NetHood
            Personal
            PrintHood
            Programs
            Recent
            SendTo
            Start_Menu
            Startup
            Templates
        End Enum

        ''' <summary>
        ''' Turns the enum name into the registry value name by replacing underscores with spaces.
        ''' Names starting with "Common" are read from the machine Shell Folders key, and all others
        ''' from the current user's key. Common_Start_Menu becomes "Common Start Menu"; CommonMusic
        ''' stays "CommonMusic" but still starts with "Common"; My_Music becomes "My Music" and is
        ''' read from the user key. A missing value returns "".
        ''' </summary>
        Public Function GetShellFolderPath(ByVal folder As ShellFolder) As String
            Dim nt As String = [Enum].GetName(GetType(ShellFolder), folder).Replace("_", " ")
            Return If(nt.StartsWith("Common"), CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", nt, "")), CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot + "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", nt, "")))
        End Function
        Public LogPath As String
        Function BoolToInt(ByVal value As Boolean) As Integer
            Return If(value, 1, 0)
        End Function


        Function GetCurrentUserName() As String
            Dim ne As String = Security.Principal.WindowsIdentity.GetCurrent().Name
            Return ne.Substring(ne.LastIndexOf("\") + 1)
        End Function


        ''' <summary>
        ''' Permission failures show only an information box and are not logged. Any other exception
        ''' is passed to reportbug with LogPath first, then shown together with its Message.
        ''' </summary>
        Public Sub ShowError(ByVal ex As Exception)
            If TypeOf ex Is Security.SecurityException OrElse TypeOf ex Is UnauthorizedAccessException Then
                
                MessageBox.Show(SystemHelper.NoPermissionMessage, "!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                

                Global.WellaLor.MD.reportbug(SystemHelper.LogPath, ex)
                MessageBox.Show(SystemHelper.UnknownErrorMessage & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Sub


        ''' <summary>
        ''' Acts only on a right click. key must be present in Tweaks, and the tweak's Describe text
        ''' becomes the balloon tip, titled with the control's text and shown with a 20000 ms
        ''' timeout.
        ''' </summary>
        Public Sub HandleRightClick(ByVal control As Control, ByVal key As String, ByVal e As MouseEventArgs)
            

            If e.Button = MouseButtons.Right Then
                Global.WellaLor.Main.NI.BalloonTipTitle = control.Text
                Global.WellaLor.Main.NI.BalloonTipText = Tweaks(key).Describe()
                Global.WellaLor.Main.NI.ShowBalloonTip(20000)
            End If
        End Sub

        ''' <summary>
        ''' Registry.SetValue stores the Boolean as a string, and CBool parses "True" or "False"
        ''' back, with "False" when the value is missing. The setter also copies the value into
        ''' RegistryRedirector.PreserveDefaults, but the getter reads only the registry.
        ''' </summary>
        Public Property ForceSetValue() As Boolean
            Get
                Return CBool(RegistryRedirector.ReadValueFromPath(Global.Shell.AppDataPaths.GetSettingsKey().Name, "ForceSetValue", "False"))
            End Get
            Set(ByVal value As Boolean)
                Microsoft.Win32.Registry.SetValue(Global.Shell.AppDataPaths.GetSettingsKey().Name, "ForceSetValue", value)
                RegistryRedirector.PreserveDefaults = value
            End Set
        End Property
        Public Tweaks As SettingsCollection

        Public Property RecScriptType() As Integer
            Get
                Return CInt(RegistryRedirector.ReadValueFromPath(Global.Shell.AppDataPaths.GetSettingsKey().Name, "RecScriptType", 0))
            End Get
            Set(ByVal value As Integer)
                Microsoft.Win32.Registry.SetValue(Global.Shell.AppDataPaths.GetSettingsKey().Name, "RecScriptType", value)
            End Set
        End Property


        ''' <summary>
        ''' Defaults to True when the value is missing. Setting it also updates
        ''' RegistryRedirector.ExpandSystemRoot.
        ''' </summary>
        Public Property ConvertToExpandableString() As Boolean
            Get
                Return CBool(RegistryRedirector.ReadValueFromPath(Global.Shell.AppDataPaths.GetSettingsKey().Name, "ConvertToExpandableString", "True"))
            End Get
            Set(ByVal value As Boolean)
                Microsoft.Win32.Registry.SetValue(Global.Shell.AppDataPaths.GetSettingsKey().Name, "ConvertToExpandableString", value)
                RegistryRedirector.ExpandSystemRoot = value
            End Set
        End Property
        

        ''' <summary>
        ''' The setter writes into Tweaks.LastbMultiConfig, so Tweaks must not be Nothing at that
        ''' point.
        ''' </summary>
        Public Property IngoreWindowsVersion() As Boolean
            Get
                Return CBool(RegistryRedirector.ReadValueFromPath(Global.Shell.AppDataPaths.GetSettingsKey().Name, "IngoreWindowsVersion", "False"))
            End Get
            Set(ByVal value As Boolean)
                Microsoft.Win32.Registry.SetValue(Global.Shell.AppDataPaths.GetSettingsKey().Name, "IngoreWindowsVersion", value)
                Tweaks.LastbMultiConfig = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same bit mapping as TweakBase.RefreshFlags, but takes the version from
        ''' SystemInfo and returns False for a version that none of the cases match.
        ''' </summary>
        Public Function IsFlagSetForMode(ByVal flags As ExplorerPolicies.PolicyFlags) As Boolean
            Select Case Global.Shell.SystemInfo.CurrentWindowsVersion
                Case Global.Shell.WindowsVersion.WindowsXP
                    Return (flags And ExplorerPolicies.PolicyFlags.Value1) <> 0
                Case Global.Shell.WindowsVersion.WindowsVista
                    Return (flags And ExplorerPolicies.PolicyFlags.Value2) <> 0
                Case Global.Shell.WindowsVersion.Windows7
                    Return (flags And ExplorerPolicies.PolicyFlags.Value4) <> 0
                Case Is > Global.Shell.WindowsVersion.Windows7
                    Return (flags And ExplorerPolicies.PolicyFlags.Value8) <> 0
                Case Else
                    Return False
            End Select
        End Function


    End Module
End Namespace
