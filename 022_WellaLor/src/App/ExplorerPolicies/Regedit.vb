' Maps Windows shell, Start menu, taskbar, desktop and regional settings onto registry values,
' with one sealed ValueTweak(Of T) class per setting. In each class, ApplyOff reads the current
' registry state and turns it into a Boolean, Integer or String, and SetValue writes a chosen
' value back through RegistryRedirector. Most Boolean classes share one shape: a named value under
' RegistryRedirector.PolicyExplorerKey is read with Shell.RegistryHelper.GetBoolValue, and
' SetValue passes 1 for on and 0 for off with DeleteWhenFalse. The other classes add context-menu
' verbs and handlers under LocalMachineSoftware Classes keys, or convert between a UI value and a
' stored form such as a scaled width, a sort index or a byte array. No class changes its own
' fields, so the registry is the only thing the classes share.
Option Explicit On
Imports Microsoft.Win32
Imports c

Namespace App.ExplorerPolicies

#Region "~ Radio Buttons"

    ''' <summary>
    ''' On when NoPropertiesRecycleBin under PolicyExplorerKey reads true, and False is the
    ''' fallback, so a missing value reads off. SetValue passes 1 for on and 0 for off. Every
    ''' PolicyExplorerKey class in this file uses that same pair with DeleteWhenFalse.
    ''' </summary>
    Friend NotInheritable Class RecycleBinPropertiesPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoPropertiesRecycleBin", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoPropertiesRecycleBin", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' Same read and write shape as RecycleBinPropertiesPolicy, applied to HideRunAsVerb. The value
    ''' name appears as a literal in both methods, so a rename must change ApplyOff and SetValue
    ''' together.
    ''' </summary>
    Friend NotInheritable Class RunAsVerbPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "HideRunAsVerb", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "HideRunAsVerb", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' On only when the unnamed default value of the Send To handler key under AllFilesystemObjects
    ''' equals the fixed GUID string. A missing value takes the empty-string fallback, which never
    ''' matches, so it reads off. Under the default Option Compare Binary the test is
    ''' case-sensitive, unlike NewMenuHandler, which uppercases before comparing.
    ''' </summary>
    Friend NotInheritable Class SendToMenuHandler : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Send To", "", "") = "{7BA4C740-9E81-11CF-99D3-00AA004AE837}"
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' The GUID literal here must match the one in ApplyOff character for character, or a
            ' value written by SetValue(True) would read back as off.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Send To", "", "{7BA4C740-9E81-11CF-99D3-00AA004AE837}", "", RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as SendToMenuHandler, for the Copy To handler key. Its GUID differs from
    ''' MoveToMenuHandler's only in the last digit of the first group, so the two are easy to swap
    ''' by mistake.
    ''' </summary>
    Friend NotInheritable Class CopyToMenuHandler : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Copy To", "", "") = "{C2FBB630-2971-11D1-A18C-00C04FD75D13}"
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Copy To", "", "{C2FBB630-2971-11D1-A18C-00C04FD75D13}", "", RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' Mirror of CopyToMenuHandler for the Move To key, which pairs its own GUID in both ApplyOff
    ''' and SetValue.
    ''' </summary>
    Friend NotInheritable Class MoveToMenuHandler : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Move To", "", "") = "{C2FBB631-2971-11D1-A18C-00C04FD75D13}"
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Move To", "", "{C2FBB631-2971-11D1-A18C-00C04FD75D13}", "", RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' Reads EncryptionContextMenu from AdvancedExplorerKey instead of the policy key, through
    ''' GetIntValue, and returns the result as this method's Boolean. SetValue writes 1 for on and 0
    ''' for off under that same key.
    ''' </summary>
    Friend NotInheritable Class EncryptionMenuPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.GetIntValue(RegistryRedirector.AdvancedExplorerKey, "EncryptionContextMenu", True)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.AdvancedExplorerKey, "EncryptionContextMenu", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' Covers three file classes at once (dllfile, ocxfile and .ax), so one flag drives the reg
    ''' verbs on all of them.
    ''' </summary>
    Friend NotInheritable Class ServerRegistrationVerbs : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' On only when a shell\reg key exists for all three classes. AndAlso stops at the
            ' first missing key, so a partial state, for example only dllfile registered, reads
            ' off.
            Return Global.Shell.RegistryHelper.KeyExists(RegistryRedirector.LocalMachineSoftware + "Classes\dllfile\shell\reg") AndAlso Global.Shell.RegistryHelper.KeyExists(RegistryRedirector.LocalMachineSoftware + "Classes\ocxfile\shell\reg") AndAlso Global.Shell.RegistryHelper.KeyExists(RegistryRedirector.LocalMachineSoftware + "Classes\.ax\shell\reg")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Calls AddShellVerbs once per class, in the order ApplyOff checks them, and passes
            ' the same flag each time so the three stay in step.
            RegistryRedirector.AddShellVerbs("dllfile", value) : RegistryRedirector.AddShellVerbs("ocxfile", value) : RegistryRedirector.AddShellVerbs(".ax", value)
        End Sub
    End Class

#End Region

#Region "~ Check Boxes"

    ''' <summary>
    ''' Adds or removes an RThp verb on exefile that starts the chosen program at high priority.
    ''' ApplyOff checks lowercase shell\RThp while SetValue writes Shell\RThp. Registry key names
    ''' are case-insensitive, so both name the same key.
    ''' </summary>
    Friend NotInheritable Class HighPriorityVerb : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.KeyExists(RegistryRedirector.LocalMachineSoftware + "Classes\exefile\shell\RThp")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            If value Then
                ' The verb key and its label are written before the command subkey. For C:\a b.exe
                ' the shell substitutes %1, giving cmd.exe /c start "" /high "C:\a b.exe". The
                ' empty quoted pair fills the window-title slot of start, so the quoted path is
                ' taken as the program.
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\exefile\Shell\RThp", "", "Start High Priority", False, Nothing) : RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\exefile\Shell\RThp\command", "", "cmd.exe /c start """" /high ""%1""", False, Nothing)
            Else
                ' Off deletes the RThp key by path, the same key ApplyOff tests for existence, so
                ' the verb then reads off.
                RegistryRedirector.DeleteKeyByPath(RegistryRedirector.LocalMachineSoftware + "Classes\exefile\Shell\RThp")
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Same layout as HighPriorityVerb under the RTlp key, with /low in place of /high. The two
    ''' keys are separate, so both verbs can be present at once.
    ''' </summary>
    Friend NotInheritable Class LowPriorityVerb : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.KeyExists(RegistryRedirector.LocalMachineSoftware + "Classes\exefile\shell\RTlp")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            If value Then
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\exefile\Shell\RTlp", "", "Start Low Priority", False, Nothing) : RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\exefile\Shell\RTlp\command", "", "cmd.exe /c start """" /low ""%1""", False, Nothing)
            Else
                RegistryRedirector.DeleteKeyByPath(RegistryRedirector.LocalMachineSoftware + "Classes\exefile\Shell\RTlp")
            End If
        End Sub
    End Class

    Friend NotInheritable Class InternetOpenWithPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' Unlike the Explorer policies, NoInternetOpenWith lives under the machine-wide
            ' Policies\System path built from LocalMachineSoftware. A missing value reads off, and
            ' SetValue writes 1 or 0 to the same path.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.LocalMachineSoftware + "Microsoft\Windows\CurrentVersion\Policies\System", "NoInternetOpenWith", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware + "Microsoft\Windows\CurrentVersion\Policies\System", "NoInternetOpenWith", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

#End Region

#Region "~ Actions"

    Friend NotInheritable Class NewMenuHandler : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' Accepts two registrations. The first is the New handler key whose default value is
            ' the GUID, compared after ToUpper so a lowercase GUID also matches. The second is a
            ' handler key named by the GUID itself. Either one is enough for on, and a missing
            ' default value fails the first test.
            Return CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "Classes\Directory\Background\shellex\ContextMenuHandlers\New", "", "")).ToUpper = "{D969A300-E7FF-11D0-A93B-00A0C90F2719}" OrElse Global.Shell.RegistryHelper.KeyExists(RegistryRedirector.LocalMachineSoftware + "Classes\Directory\Background\shellex\ContextMenuHandlers\{D969A300-E7FF-11D0-A93B-00A0C90F2719}")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            If value Then
                ' On writes only the New-key form, which the first test in ApplyOff accepts.
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\Directory\Background\shellex\ContextMenuHandlers\New", "", "{D969A300-E7FF-11D0-A93B-00A0C90F2719}", False, Nothing)
            Else
                ' Off removes both forms, the default value of New and the GUID-named key, because
                ' leaving either one would keep ApplyOff returning True.
                RegistryRedirector.DeleteValue(RegistryRedirector.LocalMachineSoftware + "Classes\Directory\Background\shellex\ContextMenuHandlers\New", "") : RegistryRedirector.DeleteKeyByPath(RegistryRedirector.LocalMachineSoftware + "Classes\Directory\Background\shellex\ContextMenuHandlers\{D969A300-E7FF-11D0-A93B-00A0C90F2719}")
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Adds a CMD verb to the Folder class. ApplyOff decides on the existence of the CMD key alone,
    ''' not its contents.
    ''' </summary>
    Friend NotInheritable Class CommandPromptVerb : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.KeyExists(RegistryRedirector.LocalMachineSoftware + "Classes\Folder\shell\CMD")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            If value Then
                ' Writes the label first, then the command. The /k switch keeps the console open
                ' after running cd into the folder path that the shell puts in place of %1.
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\Folder\shell\CMD", "", "Command Prompt", False, Nothing) : RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\Folder\shell\CMD\command", "", "cmd.exe /k cd ""%1""", False, Nothing)
            Else
                ' Deleting the CMD key turns the verb off, which matches the existence test in
                ' ApplyOff.
                RegistryRedirector.DeleteKeyByPath(RegistryRedirector.LocalMachineSoftware + "Classes\Folder\shell\CMD")
            End If
        End Sub
    End Class

#End Region

#Region "~ Windows Appearance"

    Friend NotInheritable Class MenuShowDelay : Inherits ValueTweak(Of Integer)
        Public Overrides Function ApplyOff() As Integer
            ' ReadIntInRange is given 400, 0, UShort.MaxValue (65535) and 65535 as its default and
            ' range arguments. A control bound to this setting should use the same 0 to 65535
            ' span.
            Return RegistryRedirector.ReadIntInRange(RegistryRedirector.CurrentUserRoot + "Control Panel\Desktop", "MenuShowDelay", 400I, 0I, UShort.MaxValue, 65535I)
        End Function
        Public Overrides Sub SetValue(ByVal value As Integer)
            ' The Integer is written as RegistryValueKind.String, so 400 is stored as the text
            ' 400, the form ApplyOff reads back.
            RegistryRedirector.WriteValueToPath(RegistryRedirector.CurrentUserRoot + "Control Panel\Desktop", "MenuShowDelay", value, RegistryValueKind.String)
        End Sub
    End Class

#End Region

#Region "~ Start Menu"

    ''' <summary>
    ''' NoSimpleStartMenu follows the common pattern: a missing value reads off, and SetValue writes
    ''' 1 or 0 with DeleteWhenFalse.
    ''' </summary>
    Friend NotInheritable Class SimpleStartMenuPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoSimpleStartMenu", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoSimpleStartMenu", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' Same pattern for NoChangeStartMenu; only the value name differs from the classes around it.
    ''' </summary>
    Friend NotInheritable Class ChangeStartMenuPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoChangeStartMenu", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoChangeStartMenu", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' Same pattern for NoUserNameInStartMenu, with False as the explicit fallback for a missing
    ''' value.
    ''' </summary>
    Friend NotInheritable Class UserNameInStartMenuPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoUserNameInStartMenu", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoUserNameInStartMenu", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class MorePogramsPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' The registry value name NoStartMenuMorePrograms is what the read and write use,
            ' whatever the class is called.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoStartMenuMorePrograms", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoStartMenuMorePrograms", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' StartMenuLogoff has no No prefix, but on still means a stored 1, exactly as for the
    ''' No-prefixed values; the logic is identical.
    ''' </summary>
    Friend NotInheritable Class StartMenuLogoffPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "StartMenuLogoff", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "StartMenuLogoff", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' Same pattern for NoClose under PolicyExplorerKey.
    ''' </summary>
    Friend NotInheritable Class CloseMenuPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoClose", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoClose", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class StartMenuHelpPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' From here several classes call GetBoolValue without a fallback argument. A missing
            ' NoSMHelp then reads as whatever that overload returns by default, not as an explicit
            ' False.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoSMHelp")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoSMHelp", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class FindPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoFind also relies on the fallback-free GetBoolValue overload.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoFind")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoFind", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class RunPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoRun is read the same way, without an explicit fallback.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoRun")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoRun", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class PinnedListPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoStartMenuPinnedList passes False explicitly, so a missing value reads off.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoStartMenuPinnedList", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoStartMenuPinnedList", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class RecentProgramsListPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' The value name NoStartMenuMFUprogramsList differs from the class name, and ApplyOff
            ' and SetValue must keep the same literal.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoStartMenuMFUprogramsList", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoStartMenuMFUprogramsList", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class CommonGroupsPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoCommonGroups passes False as the explicit fallback.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoCommonGroups", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoCommonGroups", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class StartMenuSubFoldersPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoStartMenuSubFolders passes False as the explicit fallback.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoStartMenuSubFolders", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoStartMenuSubFolders", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class MyDocumentsPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoSMMyDocs uses the fallback-free read, like NoSMHelp.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoSMMyDocs")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoSMMyDocs", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class MyPicturesPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoSMMyPictures uses the fallback-free read.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoSMMyPictures")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoSMMyPictures", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class MyMusicPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoStartMenuMyMusic uses the fallback-free read.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoStartMenuMyMusic")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoStartMenuMyMusic", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class RecentDocsMenuPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoRecentDocsMenu passes False explicitly.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoRecentDocsMenu", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoRecentDocsMenu", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class FavoritesMenuPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoFavoritesMenu uses the fallback-free read.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoFavoritesMenu")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoFavoritesMenu", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class MyComputerIconPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' Uses NonEnumPolicyKey with a value named by a GUID rather than a word. On only for a
            ' stored 1: a missing value falls back to 0, and any other number, such as 2, reads
            ' off.
            Return 1I = RegistryRedirector.ReadValueFromPath(RegistryRedirector.NonEnumPolicyKey, "{20D04FE0-3AEA-1069-A2D8-08002B30309D}", 0I)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Goes through WriteValueIfFlagDiffers instead of WriteConditionalValue, passing 1,
            ' the number ApplyOff tests for.
            RegistryRedirector.WriteValueIfFlagDiffers(value, RegistryRedirector.NonEnumPolicyKey, "{20D04FE0-3AEA-1069-A2D8-08002B30309D}", 1I, True)
        End Sub
    End Class

    Friend NotInheritable Class NetworkPlacesPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoStartMenuNetworkPlaces uses the fallback-free read.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoStartMenuNetworkPlaces")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoStartMenuNetworkPlaces", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class ConfigureProgramsPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoSMConfigurePrograms uses the fallback-free read.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoSMConfigurePrograms")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoSMConfigurePrograms", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class NetworkConnectionsPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoNetworkConnections uses the fallback-free read.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoNetworkConnections")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoNetworkConnections", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class SettingsFoldersPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoSetFolders uses the fallback-free read.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoSetFolders")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoSetFolders", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class RunDialogCheckBoxPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' MemCheckBoxInRunDlg is another value without a No prefix; a stored 1 still means on.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "MemCheckBoxInRunDlg")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "MemCheckBoxInRunDlg", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

#End Region

#Region "~ Taskbar Settings"

    Friend NotInheritable Class BalloonTipsSetting : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' This per-user Explorer\Advanced value reads on when EnableBalloonTips is missing,
            ' because True is the fallback. That is the reverse of the policy classes.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.CurrentUserRoot + "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "EnableBalloonTips", True)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' The flag is converted by SystemHelper.BoolToInt and passed to
            ' WriteValueUnlessDefault, rather than WriteConditionalValue with DeleteWhenFalse as
            ' the policy classes use.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot + "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "EnableBalloonTips", SystemHelper.BoolToInt(value), False, Nothing)
        End Sub
    End Class

    Friend NotInheritable Class TaskbarToolbarsPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoToolbarsOnTaskbar follows the common policy pattern with False as fallback.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoToolbarsOnTaskbar", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoToolbarsOnTaskbar", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class TrayItemsPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoTrayItemsDisplay follows the common policy pattern.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoTrayItemsDisplay", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoTrayItemsDisplay", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class TaskbarLockPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' LockTaskbar has no No prefix; a stored 1 means on.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "LockTaskbar", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "LockTaskbar", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class TrayContextMenuPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoTrayContextMenu follows the common policy pattern.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoTrayContextMenu", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoTrayContextMenu", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class ClockPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' HideClock follows the common policy pattern.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "HideClock", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "HideClock", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class LowDiskSpaceCheckPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoLowDiskSpaceChecks follows the common policy pattern.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoLowDiskSpaceChecks", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoLowDiskSpaceChecks", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

#End Region

    Friend NotInheritable Class MinWindowWidth : Inherits ValueTweak(Of Integer)
        Public Overrides Function ApplyOff() As Integer
            ' Reads MinWidth as text with -2310 as fallback, then takes the absolute value and
            ' integer-divides by 15. The fallback gives 2310 \ 15 = 154. A stored -2320 also gives
            ' 154, because \ truncates 154.67, and a positive stored 2310 reads the same as -2310.
            Return Math.Abs(CInt(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot + "Control Panel\Desktop\WindowMetrics", "MinWidth", CStr(-2310I)))) \ 15I
        End Function
        Public Overrides Sub SetValue(ByVal value As Integer)
            ' The inverse of ApplyOff: 154 becomes -2310, stored as a string. Only multiples of 15
            ' round-trip exactly, and the sign is always written negative for positive input.
            RegistryRedirector.WriteValueToPath(RegistryRedirector.CurrentUserRoot + "Control Panel\Desktop\WindowMetrics", "MinWidth", -value * 15I, RegistryValueKind.String)
        End Sub
    End Class

    Friend NotInheritable Class ShortDateFormat : Inherits ValueTweak(Of String)
        Public Overrides Function ApplyOff() As String
            ' The value is returned as stored. M/d/yyyy is used only when sShortDate is missing.
            Return CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot + "Control Panel\International", "sShortDate", "M/d/yyyy"))
        End Function
        Public Overrides Sub SetValue(ByVal value As String)
            ' No format check happens here, so the caller's string reaches WriteValueUnlessDefault
            ' unchanged.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot + "Control Panel\International", "sShortDate", value, False, Nothing)
        End Sub
    End Class

    Friend NotInheritable Class LongDateFormat : Inherits ValueTweak(Of String)
        Public Overrides Function ApplyOff() As String
            ' Same as ShortDateFormat for sLongDate, with its own fallback pattern when the value
            ' is missing.
            Return CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot + "Control Panel\International", "sLongDate", "dddd, MMMM dd, yyyy"))
        End Function
        Public Overrides Sub SetValue(ByVal value As String)
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot + "Control Panel\International", "sLongDate", value, False, Nothing)
        End Sub
    End Class

    Friend NotInheritable Class TimeFormat : Inherits ValueTweak(Of String)
        Public Overrides Function ApplyOff() As String
            ' Same as ShortDateFormat for sTimeFormat; h:mm:ss tt is used only when the value is
            ' missing.
            Return CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot + "Control Panel\International", "sTimeFormat", "h:mm:ss tt"))
        End Function
        Public Overrides Sub SetValue(ByVal value As String)
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot + "Control Panel\International", "sTimeFormat", value, False, Nothing)
        End Sub
    End Class

    Friend NotInheritable Class DesktopPolicy : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' NoDesktop follows the common policy pattern with False as fallback.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoDesktop", False)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoDesktop", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class DesktopVersionPaintSetting : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' Only a stored 1 counts as on. GetIntValue is given 0 as fallback, and the = 1 test
            ' rejects any other number, for example 2.
            Return Global.Shell.RegistryHelper.GetIntValue(RegistryRedirector.CurrentUserRoot + "Control Panel\Desktop", "PaintDesktopVersion", 0I) = 1
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentUserRoot + "Control Panel\Desktop", "PaintDesktopVersion", 1I, 0I, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' Toggles the binary link value under the per-user Explorer key between two fixed 4-byte
    ''' patterns.
    ''' </summary>
    Friend NotInheritable Class ShortcutArrowSetting : Inherits ValueTweak(Of Boolean)
        ''' <summary>
        ''' On writes noSuffixLinkValue, which is all zero bytes, and off writes defaultLinkValue
        ''' back. ApplyOff also uses defaultLinkValue as its fallback.
        ''' </summary>
        Private ReadOnly defaultLinkValue As Byte() = New Byte() {29, 0, 0, 0} : Private ReadOnly noSuffixLinkValue() As Byte = New Byte() {0, 0, 0, 0}
        Public Overrides Function ApplyOff() As Boolean
            ' A missing link value falls back to defaultLinkValue, whose first byte is nonzero, so
            ' it reads off.
            Dim _Value As Byte() = CType(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot + "Software\Microsoft\Windows\CurrentVersion\Explorer", "link", defaultLinkValue), Byte())
            ' On only when every byte is zero, and the first nonzero byte returns False. An empty
            ' array skips the loop and returns True.
            For l As Integer = 0I To _Value.Length - 1I
                If _Value(l) <> 0I Then Return False
            Next : Return True
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Passes DefaultValueAction.None, unlike the policy classes, so both outcomes are
            ' given as explicit byte arrays.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentUserRoot + "Software\Microsoft\Windows\CurrentVersion\Explorer", "link", noSuffixLinkValue, defaultLinkValue, RegistryRedirector.DefaultValueAction.None)
        End Sub
    End Class

    Friend NotInheritable Class ShortcutOverlaySetting : Inherits ValueTweak(Of Boolean)
        Public Overrides Function ApplyOff() As Boolean
            ' The test is inverted: on means IsShortcut is absent from the lnkfile class key, and
            ' its presence alone reads off, whatever data it holds.
            Return Not Global.Shell.RegistryHelper.ValueExists(RegistryRedirector.LocalMachineSoftware + "Classes\lnkfile", "IsShortcut")
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Hands the flag and the lnkfile path to WriteValueIfFlagDiffers with False as the
            ' last argument, where MyComputerIconPolicy passes True.
            RegistryRedirector.WriteValueIfFlagDiffers(value, RegistryRedirector.LocalMachineSoftware + "Classes\lnkfile", "IsShortcut", "", False)
        End Sub
    End Class

    ''' <summary>
    ''' Switches the ShellFolder Attributes and CallForAttributes values under a fixed CLSID as one
    ''' pair.
    ''' </summary>
    Friend NotInheritable Class NetworkShellFolderAttributes : Inherits ValueTweak(Of Boolean)
        ''' <summary>
        ''' Two 4-byte patterns: SetValue(True) writes modifiedAttributes, and SetValue(False)
        ''' writes defaultAttributes.
        ''' </summary>
        Private ReadOnly defaultAttributes As Byte() = New Byte() {53, 4, 0, 32} : Private ReadOnly modifiedAttributes() As Byte = New Byte() {48, 1, 0, 36}
        Public Overrides Function ApplyOff() As Boolean
            ' Read with Nothing as fallback and cast to a byte array, so a missing value arrives
            ' as Nothing.
            Dim _Value As Byte() = CType(RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "Attributes", Nothing), Byte())
            ' A missing Attributes value reads off before CallForAttributes is looked at.
            If _Value Is Nothing Then Return False
            ' The setting is on only when the stored bytes equal
            ' modifiedAttributes and CallForAttributes reads 0. A missing CallForAttributes falls
            ' back to 0. SetValue(True) writes exactly this pair, so the two must be changed
            ' together.
            Return If(Not _Value.SequenceEqual(modifiedAttributes) OrElse Not CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "CallForAttributes", 0I) = 0I), False, True)
        End Function
        Public Overrides Sub SetValue(ByVal value As Boolean)
            If value Then
                ' On writes Attributes first, then CallForAttributes as 0.
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "Attributes", modifiedAttributes, False, Nothing)
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "CallForAttributes", 0I, False, Nothing)
            Else
                ' Off writes defaultAttributes and 64 instead of deleting, so the key keeps
                ' explicit values in both states.
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "Attributes", defaultAttributes, False, Nothing)
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "CallForAttributes", 64I, False, Nothing)
            End If
        End Sub
    End Class

    Friend NotInheritable Class SortOrderSetting : Inherits ValueTweak(Of Integer)
        ''' <summary>
        ''' Maps a UI index, the array position, to the stored SortOrderIndex. The 30 entries are
        ''' each of 0 to 29 exactly once, so every stored number in that span maps back to a single
        ''' index.
        ''' </summary>
        Private ReadOnly sortOrderValues As Integer() = New Integer() {0I, 10I, 1I, 2I, 3I, 4I, 5I, 6I, 7I, 9I, 24I, 25I, 26I, 14I, 15I, 16I, 17I, 27I, 28I, 18I, 19I, 20I, 21I, 22I, 8I, 11I, 23I, 29I, 12I, 13I}
        Public Overrides Function ApplyOff() As Integer
            ' Looks the read value up in sortOrderValues and returns its position. A stored 10
            ' gives index 1. The fallback 72 is not in the array, so a missing value gives -1 and
            ' returns 0, the same index as a stored 0.
            Dim _value As Integer = Array.IndexOf(sortOrderValues, RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "Classes\CLSID\{450D8FBA-AD25-11D0-98A8-0800361B1103}", "SortOrderIndex", 72I)) : If _value > -1I Then Return _value Else Return 0I
        End Function
        Public Overrides Sub SetValue(ByVal value As Integer)
            ' Index 2 writes 1 and index 1 writes 10. Any index outside 0 to 29 throws
            ' IndexOutOfRangeException before anything is written.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware + "Classes\CLSID\{450D8FBA-AD25-11D0-98A8-0800361B1103}", "SortOrderIndex", sortOrderValues(value), False, Nothing)
        End Sub
    End Class

End Namespace
