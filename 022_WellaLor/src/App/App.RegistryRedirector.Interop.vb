' Holds the registry paths the program works with and wraps reads, writes and deletes so that
' events can be raised and the Windows folder can be stored as %SystemRoot%.
' InitializeRegistryPaths must run first. It sets the root prefixes, the folder paths and an
' environment snapshot, then calls RefreshPolicyPaths, which derives the policy keys from the user
' or machine root chosen by MachineScopeEnabled. Writes end in WriteValueWithRedirect for an open
' key or WriteValueToPath for a full path, and the conditional writers choose between a write and
' a delete. Reads fall back to a caller default and expand ExpandString data through
' ExpandPathVariables.
#Region "Imports"
Imports Microsoft.Win32

Imports Localization.Interop
Imports c

#End Region

Namespace App
	Friend NotInheritable Class RegistryRedirector
		''' <summary>
		''' Root prefixes set by InitializeRegistryPaths. LocalMachineSoftware, LocalMachineSystem,
		''' CurrentUserRoot and CurrentControlSetRoot end in a backslash, so callers append a
		''' relative path directly. ClassesRoot has no trailing backslash.
		''' </summary>
		Public Shared CurrentUserRoot, LocalMachineSoftware, LocalMachineSystem, ClassesRoot, CurrentControlSetRoot As String
		''' <summary>
		''' These keys and those on the following lines are rebuilt by RefreshPolicyPaths whenever
		''' the scope changes. The exceptions are ClassesClsidKey, WinlogonKey and DirectDrawKey,
		''' which InitializeRegistryPaths sets once under the machine root. None of them ends in a
		''' backslash, so sub-keys are joined with a leading "\".
		''' </summary>
		Public Shared PoliciesKey, CurrentVersionKey, PolicyExplorerKey, PolicyActiveDesktopKey, PolicySystemKey, PolicyWindowsKey As String
		Public Shared SidebarPolicyKey, MobilityCenterPolicyKey, ProgramsPolicyKey As String
		Public Shared NonEnumPolicyKey, ExplorerKey, AdvancedExplorerKey, Comdlg32PolicyKey, UninstallPolicyKey, DontLoadKey, ClassesClsidKey As String

		Public Shared MicrosoftPolicyKey, WindowsPolicyKey, WindowsPolicyExplorerKey, DwmPolicyKey, AppCompatPolicyKey, DigitalLockerPolicyKey, BackupClientPolicyKey, CaptureWizardPolicyKey As String
		Public Shared ColorSystemPolicyKey, DefenderPolicyKey, ErrorReportingPolicyKey, SideShowPolicyKey, CollaborationPolicyKey, RemovableStoragePolicyKey, WindowsMailPolicyKey, MediaCenterPolicyKey, MovieMakerPolicyKey, SoundRecorderPolicyKey, WinlogonKey, DirectDrawKey As String

		''' <summary>
		''' All start as False. RaiseEvents gates every event raised in this class. PreserveDefaults
		''' blocks the delete-instead-of-write branches. ExpandSystemRoot enables the %SystemRoot%
		''' rewrite on writes. DisableExpandStrings and UseSystemRootReplacement control expansion
		''' on reads.
		''' </summary>
		Public Shared UseAlternateHive, MachineScopeEnabled, UseSystemRootReplacement, SkipBackup, ConfirmChanges, LogChanges, ReadOnlyMode, PreserveDefaults, RaiseEvents, ExpandSystemRoot, DisableExpandStrings As Boolean

#Region "Получение значений переменных окружения"

		''' <summary>
		''' Папка Windows
		''' </summary>
		Public Shared WindowsFolderPath As String
		''' <summary>
		''' Системная папка
		''' </summary>
		Public Shared SystemDirectoryPath As String
		''' <summary>
		''' Папка Program Files
		''' </summary>
		Public Shared ProgramFilesFolderPath As String

#End Region

		''' <summary>
		''' Snapshot of the process environment taken by InitializeRegistryPaths.
		''' WriteValueWithRedirect loops over its keys, so it must be filled before any write with
		''' ExpandSystemRoot set, and variables added later are not seen.
		''' </summary>
		Private Shared _env_var As Hashtable

		''' <summary>
		''' Maps a PolicyLevel to the cached path, so the result follows the scope in force when
		''' RefreshPolicyPaths last ran. For example, Value22 gives PoliciesKey, which in user scope
		''' is HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies. Value0 to
		''' Value3 give the fixed roots, and any other value falls through to an empty string.
		''' </summary>
		Public Shared Function GetRootKeyPath(ByVal val As PolicyLevel) As String
			Select Case val
				Case PolicyLevel.Value0 : Return CurrentUserRoot
				Case PolicyLevel.Value2 : Return LocalMachineSystem
				Case PolicyLevel.Value1 : Return LocalMachineSoftware
				Case PolicyLevel.Value3 : Return ClassesRoot
				Case PolicyLevel.Value4 : Return MicrosoftPolicyKey
				Case PolicyLevel.Value18 : Return WindowsMailPolicyKey
				Case PolicyLevel.Value5 : Return WindowsPolicyKey
				Case PolicyLevel.Value6 : Return WindowsPolicyExplorerKey
				Case PolicyLevel.Value7 : Return DwmPolicyKey
				Case PolicyLevel.Value8 : Return AppCompatPolicyKey
				Case PolicyLevel.Value9 : Return DigitalLockerPolicyKey
				Case PolicyLevel.Value10 : Return BackupClientPolicyKey
				Case PolicyLevel.Value11 : Return CaptureWizardPolicyKey
				Case PolicyLevel.Value21 : Return SoundRecorderPolicyKey
				Case PolicyLevel.Value12 : Return ColorSystemPolicyKey
				Case PolicyLevel.Value13 : Return DefenderPolicyKey
				Case PolicyLevel.Value14 : Return ErrorReportingPolicyKey
				Case PolicyLevel.Value15 : Return SideShowPolicyKey
				Case PolicyLevel.Value16 : Return CollaborationPolicyKey
				Case PolicyLevel.Value17 : Return RemovableStoragePolicyKey
				Case PolicyLevel.Value19 : Return MediaCenterPolicyKey
				Case PolicyLevel.Value20 : Return MovieMakerPolicyKey
				Case PolicyLevel.Value22 : Return PoliciesKey
				Case PolicyLevel.Value23 : Return PolicySystemKey
				Case PolicyLevel.Value24 : Return PolicyWindowsKey
				Case PolicyLevel.Value26 : Return PolicyExplorerKey
				Case PolicyLevel.Value25 : Return SidebarPolicyKey
				Case PolicyLevel.Value27 : Return MobilityCenterPolicyKey
				Case PolicyLevel.Value28 : Return ProgramsPolicyKey
			End Select
			Return ""
		End Function


		''' <summary>
		''' Добавляет или удаляет для расширения команды регистрации и отмены регистрации сервера.
		''' </summary>
		''' <param name="extension">Имя расширения без точки (например, "zip")</param>
		''' <param name="withSystem">True - добавить команды.
		''' False - удалить команды.</param>
		Public Shared Sub AddShellVerbs(ByVal extension As String, ByVal withSystem As Boolean)
			' The verbs always go under the machine Classes key, whatever MachineScopeEnabled
			' says. For "dll" the command key is
			' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\dll\shell\reg\Command.
			Dim _path As String = LocalMachineSoftware & "Classes\" & extension & "\shell"
			' %1 is quoted so that a file path with spaces reaches regsvr32 as one argument.
			Dim _reg As String = "regsvr32 ""%1"""
			Dim _unreg As String = "regsvr32 /u ""%1"""

			If withSystem Then
				' eqaccess is False in each call, so these values are always written, never
				' deleted. The empty value name sets each key's default value.
				WriteValueUnlessDefault(_path & "\reg", "", "Register Server", False, Nothing)
				WriteValueUnlessDefault(_path & "\reg\Command", "", _reg, False, Nothing)
				WriteValueUnlessDefault(_path & "\unreg", "", "UnRegister Server", False, Nothing)
				WriteValueUnlessDefault(_path & "\unreg\Command", "", _unreg, False, Nothing)
			Else
				' Only the two verb keys are removed; the shell key itself is left in place.
				DeleteKeyByPath(_path & "\reg")
				DeleteKeyByPath(_path & "\unreg")
			End If
		End Sub



		''' <summary>
		''' Each set bit appends one name and a slash, and the trailing slash is dropped at the end.
		''' For Value2 Or Value8 the result is "Windows XP/Vista". With none of the four bits set it
		''' returns an empty string rather than "Windows".
		''' </summary>
		Public Shared Function GetWindowsVersionLabel(ByVal OS As ExplorerPolicies.PolicyFlags) As String
			Dim os_string As String = ""

			If (OS And ExplorerPolicies.PolicyFlags.Value1) <> 0 Then
				os_string &= "2000/"
			End If
			If (OS And ExplorerPolicies.PolicyFlags.Value2) <> 0 Then
				os_string &= "XP/"
			End If
			If (OS And ExplorerPolicies.PolicyFlags.Value4) <> 0 Then
				os_string &= "2003/"
			End If
			If (OS And ExplorerPolicies.PolicyFlags.Value8) <> 0 Then
				os_string &= "Vista/"
			End If

			If os_string.Length > 0 Then
				Return "Windows " & os_string.Remove(os_string.Length - 1)
			Else
				Return ""
			End If
		End Function

		''' <summary>
		''' Определяет наличие и возвращает строку, которая загружена в файле ресурсов (DLL, EXE, Control Panel)
		''' </summary>
		''' <param name="value">Строка ресурса (например, @shell32.dll,-1)</param>
		''' <param name="muicache">True - сначала попробовать загрузить строку из muicache. При неудаче загрузить с диска.</param>
		''' <param name="savecache">True - сохранять строку в muicache после загрузки с диска.</param>
		Public Shared Function ResolveIndirectString(ByVal value As String,
		                                             Optional ByVal muicache As Boolean = True,
		                                             Optional ByVal savecache As Boolean = True) As String

			' Only strings starting with "@" are treated as resource references; null, empty and
			' plain text come back unchanged.
			If String.IsNullOrEmpty(value) OrElse value(0) <> "@" Then
				Return value
			End If

			Dim index As Integer

			' With muicache set, the sources are tried in order: the application's own cache key
			' under HKEY_CURRENT_USER, then the shell cache for the running Windows version, and
			' only then the resource file on disk. An empty cached value counts as a miss.
			If muicache Then
				'попробовать найти строку в muicache
				Dim _cache As String = CStr(ReadValueFromPath("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\MUICache", value, Nothing))

				If Not String.IsNullOrEmpty(_cache) Then
					Return _cache
				End If

				' Only the 2000, XP, Vista and 7 cases read a shell cache. On any other version
				' _cache keeps the empty result of the first lookup, and the code goes on to load
				' the file.
				Select Case Global.Shell.SystemInfo.CurrentWindowsVersion
					Case Global.Shell.WindowsVersion.Windows2000, Global.Shell.WindowsVersion.WindowsXP, Global.Shell.WindowsVersion.WindowsVista
						_cache = CStr(ReadValueFromPath(CurrentUserRoot & "Software\Microsoft\Windows\ShellNoRoam\MUICache", value, Nothing))

					Case Global.Shell.WindowsVersion.Windows7
						_cache = CStr(ReadValueFromPath(CurrentUserRoot & "Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\MuiCache", value, Nothing))
				End Select

				If Not String.IsNullOrEmpty(_cache) Then
					Return _cache
				End If
			End If

			' Splits at the last comma. For "@shell32.dll,-1" the index is 12, the file part is
			' Substring(1, 11) = "shell32.dll", and Substring(14) = "1", because the +2 skips both
			' the comma and the minus sign. With no comma the value is returned as given.
			index = value.LastIndexOf(",")
			If index < 0 Then Return value

			' A Win32Exception from loading is swallowed. Like an empty loaded string, it leads to
			' returning the original reference text.
			Try
				' The file part goes through ExpandPathVariables so that forms such as
				' %SystemRoot%\system32\shell32.dll resolve to a real file. The Using block
				' disposes the resource object on every exit path.
				Using [lib] As New Global.Shell.Interop.IconResource(ExpandPathVariables(value.Substring(1, index - 1)))
					Dim _result As String = [lib].GetString(CInt(value.Substring(index + 2)))

					If _result.Length > 0 Then
						' This cache write calls Registry.SetValue directly, so no ValueChanged
						' event is raised for it.
						If savecache Then
							Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\MUICache", value, _result)
						End If

						Return _result
					End If
				End Using
			Catch win32ex As ComponentModel.Win32Exception
			End Try

			' строка не найдена или не существует
			Return value
		End Function

#Region "Статические процедуры объявляются"

		''' <summary>
		''' Call this once before any other member. The roots set here are the prefixes
		''' RefreshPolicyPaths concatenates, and the folder paths are used by the write and expand
		''' helpers. Only the final RefreshPolicyPaths call depends on MachineScopeEnabled.
		''' </summary>
		Public Shared Sub InitializeRegistryPaths()

			_env_var = CType(Environment.GetEnvironmentVariables(), Hashtable)

			LocalMachineSoftware = "HKEY_LOCAL_MACHINE\SOFTWARE\"
			' This is the machine-wide Classes key under SOFTWARE, not the merged
			' HKEY_CLASSES_ROOT view, so GetRootKeyPath(Value3) points at machine classes only.
			ClassesRoot = "HKEY_LOCAL_MACHINE\SOFTWARE\Classes"
			LocalMachineSystem = "HKEY_LOCAL_MACHINE\SYSTEM\"
			CurrentUserRoot = "HKEY_CURRENT_USER\"
			' Built from LocalMachineSystem, so it must come after that assignment.
			CurrentControlSetRoot = LocalMachineSystem & "CurrentControlSet\"


			SystemDirectoryPath = Environment.SystemDirectory
			' WindowsFolderPath serves both directions of the %SystemRoot% mapping: writes replace
			' it with the variable, and ExpandPathVariables replaces the variable with it.
			WindowsFolderPath = Global.Shell.ShellOperations.GetSpecialFolderPath(Global.MineLor.Interop.Enums.CSIDL.CSIDL_WINDOWS)
			ProgramFilesFolderPath = Global.Shell.ShellOperations.GetSpecialFolderPath(Global.MineLor.Interop.Enums.CSIDL.CSIDL_PROGRAM_FILES)


			ClassesClsidKey = LocalMachineSoftware & "Classes\CLSID"

			WinlogonKey = LocalMachineSoftware & "Microsoft\Windows NT\CurrentVersion\Winlogon"
			DirectDrawKey = LocalMachineSoftware & "Microsoft\DirectDraw"

			' Called last because every derived key starts from LocalMachineSoftware or
			' CurrentUserRoot. Run earlier, the concatenations would start from an empty root.
			RefreshPolicyPaths()
		End Sub

		''' <summary>
		''' Recomputes each scope-dependent key from four base keys. PolicyExplorerKey, for example,
		''' becomes HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer in
		''' user scope and
		''' HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\Explorer in
		''' machine scope.
		''' </summary>
		Public Shared Sub RefreshPolicyPaths()

			If MachineScopeEnabled Then
				CurrentVersionKey = LocalMachineSoftware & "Microsoft\Windows\CurrentVersion"
				' The two scopes place this key differently: under CurrentVersion\Control Panel
				' for the machine, and directly under the user's Control Panel key otherwise.
				DontLoadKey = CurrentVersionKey & "\Control Panel\don't load"
				MicrosoftPolicyKey = LocalMachineSoftware & "Policies\Microsoft"
				WindowsPolicyKey = LocalMachineSoftware & "Policies\Microsoft\Windows"
			Else
				CurrentVersionKey = CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion"
				DontLoadKey = CurrentUserRoot & "Control Panel\don't load"
				MicrosoftPolicyKey = CurrentUserRoot & "Software\Policies\Microsoft"
				WindowsPolicyKey = CurrentUserRoot & "Software\Policies\Microsoft\Windows"
			End If
			' Each key from here on is built from CurrentVersionKey, WindowsPolicyKey or
			' MicrosoftPolicyKey, so order matters. PolicyWindowsKey must be set before
			' SidebarPolicyKey, and ExplorerKey before AdvancedExplorerKey.
			PoliciesKey = CurrentVersionKey & "\Policies"
			PolicyExplorerKey = PoliciesKey & "\Explorer"
			PolicyActiveDesktopKey = PoliciesKey & "\ActiveDesktop"

			PolicySystemKey = PoliciesKey & "\System"
			PolicyWindowsKey = PoliciesKey & "\Windows"
			SidebarPolicyKey = PolicyWindowsKey & "\Sidebar"
			MobilityCenterPolicyKey = PoliciesKey & "\MobilityCenter"

			NonEnumPolicyKey = PoliciesKey & "\NonEnum"
			Comdlg32PolicyKey = PoliciesKey & "\Comdlg32"
			UninstallPolicyKey = PoliciesKey & "\Uninstall"
			ProgramsPolicyKey = PoliciesKey & "\Programs"
			ExplorerKey = CurrentVersionKey & "\Explorer"
			AdvancedExplorerKey = ExplorerKey & "\Advanced"

			WindowsPolicyExplorerKey = WindowsPolicyKey & "\Explorer"
			DwmPolicyKey = WindowsPolicyKey & "\DWM"
			AppCompatPolicyKey = WindowsPolicyKey & "\AppCompat"
			DigitalLockerPolicyKey = WindowsPolicyKey & "\Digital Locker"
			BackupClientPolicyKey = WindowsPolicyKey & "\Backup\Client"
			CaptureWizardPolicyKey = WindowsPolicyKey & "\CaptureWizard"
			SoundRecorderPolicyKey = WindowsPolicyKey & "\SoundRecorder"
			ColorSystemPolicyKey = WindowsPolicyKey & "\WindowsColorSystem"
			DefenderPolicyKey = WindowsPolicyKey & "\Windows Defender"
			ErrorReportingPolicyKey = WindowsPolicyKey & "\Windows Error Reporting"
			CollaborationPolicyKey = WindowsPolicyKey & "\Windows Collaboration"
			SideShowPolicyKey = WindowsPolicyKey & "\SideShow"
			RemovableStoragePolicyKey = WindowsPolicyKey & "\RemovableStorageDevices"

			WindowsMailPolicyKey = MicrosoftPolicyKey & "\Windows Mail"
			MediaCenterPolicyKey = MicrosoftPolicyKey & "\WindowsMediaCenter"
			MovieMakerPolicyKey = MicrosoftPolicyKey & "\WindowsMovieMaker"
		End Sub

		Public Shared Function GetMachineScope() As Boolean
			Return MachineScopeEnabled
		End Function

		''' <summary>
		''' Changing the flag alone would leave the cached keys pointing at the old root, so they
		''' are rebuilt at once.
		''' </summary>
		Public Shared Sub SetMachineScope(ByVal value As Boolean)
			MachineScopeEnabled = value
			RefreshPolicyPaths()
		End Sub

		''' <summary>
		''' With reload False, the paths switch but nothing is read again.
		''' </summary>
		Public Shared Sub ApplyMachineScope(ByVal value As Boolean, ByVal reload As Boolean)
			SetMachineScope(value)
			If reload Then
				' The main window reads every panel again.
				Global.WellaLor.Main.detect()
			End If
		End Sub

		''' <summary>
		''' Removes three fixed keys if present: SOFTWARE_RT and SYSTEM_RT under HKEY_LOCAL_MACHINE,
		''' and RT under HKEY_USERS. Each key is opened only to test that it exists, and that handle
		''' is closed before its tree is deleted. A missing key is skipped without error.
		''' </summary>
		Public Shared Sub DeleteRuntimeHives()
			Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE_RT")

			If key IsNot Nothing Then
				key.Close()
				Global.Shell.RegistryHelper.GetHiveRootKey(RegistryHive.LocalMachine).DeleteSubKeyTree("SOFTWARE_RT")
			End If

			key = Registry.LocalMachine.OpenSubKey("SYSTEM_RT")

			If key IsNot Nothing Then
				key.Close()
				Global.Shell.RegistryHelper.GetHiveRootKey(RegistryHive.LocalMachine).DeleteSubKeyTree("SYSTEM_RT")
			End If

			key = Registry.Users.OpenSubKey("RT")

			If key IsNot Nothing Then
				key.Close()
				Global.Shell.RegistryHelper.GetHiveRootKey(RegistryHive.Users).DeleteSubKeyTree("RT")
			End If
		End Sub

#End Region

#Region "Events"

		Public Sub New()

		End Sub

		''' <summary>
		''' Shared events, each raised only when RaiseEvents is True and always before the registry
		''' call. A handler therefore sees the intended change even if the call then fails.
		''' </summary>
		Public Shared Event ValueChanged As ValueChangedHandler
		Public Shared Event ValueDeleted As ValueDeletedHandler
		Public Shared Event KeyCreated As KeyCreatedHandler
		Public Shared Event KeyDeleted As KeyDeletedHandler
		Public Shared Event KeyMoved As KeyMovedHandler

		''' <summary>
		''' Carries the key, name, value and kind as they stand when the event fires. From
		''' WriteValueWithRedirect that is before the %SystemRoot% rewrite; from WriteValueToPath it
		''' is after.
		''' </summary>
		Public NotInheritable Class RegistryValueChangedArgs

			Sub New(ByVal Key As String, ByVal ValueName As String, ByVal Value As Object, ByVal Kind As RegistryValueKind)
				Me.Key = Key
				Me.ValueName = ValueName
				Me.Value = Value
				Me.ValueKind = Kind
			End Sub

			Public [Key] As String = "", ValueName As String = ""
			''' <summary>
			''' Значение, записываемое в реестр
			''' </summary>
			Public Value As Object
			''' <summary>
			''' Тип значения
			''' </summary>
			Public ValueKind As RegistryValueKind
		End Class

		Public NotInheritable Class RegistryValueDeletedArgs

			Sub New(ByVal Key As String, ByVal ValueName As String)
				Me.Key = Key
				Me.ValueName = ValueName
			End Sub

			Public [Key] As String = "", ValueName As String = ""
		End Class

		Public NotInheritable Class RegistryKeyCreatedArgs

			Sub New(ByVal Key As String)
				Me.Key = Key
			End Sub

			Public [Key] As String = ""
		End Class

		Public NotInheritable Class RegistryKeyDeletedArgs

			Sub New(ByVal Key As String)
				Me.Key = Key
			End Sub

			Public [Key] As String = ""
		End Class

		Public NotInheritable Class RegistryKeyMovedArgs

			''' <summary>
			''' MoveKey passes its path into Key and its key argument into subKey.
			''' </summary>
			Sub New(ByVal Key As String, ByVal ValueName As String)
				Me.Key = Key
				Me.subKey = ValueName
			End Sub

			Public [Key] As String = "", subKey As String = ""
		End Class

		Public Delegate Sub KeyMovedHandler(ByVal arg As RegistryKeyMovedArgs)
		Public Delegate Sub ValueDeletedHandler(ByVal arg As RegistryValueDeletedArgs)
		Public Delegate Sub KeyDeletedHandler(ByVal arg As RegistryKeyDeletedArgs)

		''' <summary>
		''' Used as bit flags by WriteConditionalValue. DeleteWhenFalse deletes in the disabled
		''' state, DeleteWhenTrue in the enabled state, and 3 in either, unless PreserveDefaults is
		''' set.
		''' </summary>
		Public Enum DefaultValueAction
			None = 0
			DeleteWhenFalse = 1
			DeleteWhenTrue = 2
		End Enum

		Public Delegate Sub KeyCreatedHandler(ByVal arg As RegistryKeyCreatedArgs)
		Public Delegate Sub ValueChangedHandler(ByVal arg As RegistryValueChangedArgs)

#End Region


		''' <summary>
		''' The event is raised first, with the value as given. With ExpandSystemRoot and a String
		''' kind, the kind becomes ExpandString if the text contains the name of any variable in
		''' _env_var, matched case-sensitively and without percent signs. Any occurrence of
		''' WindowsFolderPath is also replaced: with C:\Windows, "C:\Windows\system32\a.dll" is
		''' stored as "%SystemRoot%\system32\a.dll" of kind ExpandString.
		''' </summary>
		Public Shared Sub WriteValueWithRedirect(ByVal regClient As RegistryKey, ByVal name As String,
		                                         ByVal value As Object, ByVal valueKind As RegistryValueKind)

			If RaiseEvents Then
				RaiseEvent ValueChanged(New RegistryValueChangedArgs(regClient.Name, name, value, valueKind))
			End If

			If ExpandSystemRoot AndAlso valueKind = RegistryValueKind.String Then
				Dim _s As String = CStr(value)
				For Each [punkt] As String In _env_var.Keys
					If _s.Contains([punkt]) Then
						valueKind = RegistryValueKind.ExpandString
						Exit For
					End If
				Next

				If _s.Contains(WindowsFolderPath) Then
					value = _s.Replace(WindowsFolderPath, "%SystemRoot%")
					valueKind = RegistryValueKind.ExpandString
				End If
			End If

			regClient.SetValue(name, value, valueKind)
		End Sub

		''' <summary>
		''' Derives the registry kind from the value through the helper, then follows the same route
		''' as an explicit-kind write.
		''' </summary>
		Public Shared Sub WriteValueAutoKind(ByVal regClient As RegistryKey, ByVal name As String,
		                                     ByVal value As Object)

			WriteValueWithRedirect(regClient, name, value, Global.Shell.RegistryHelper.GetValueKindOf(value))
		End Sub

		''' <summary>
		''' The test here is narrower than in WriteValueWithRedirect: only a literal "%SystemRoot%"
		''' or an occurrence of WindowsFolderPath turns a String into ExpandString. The rewrite
		''' happens before the event, so handlers get the stored form. Registry.SetValue creates the
		''' key if it is missing.
		''' </summary>
		Public Shared Sub WriteValueToPath(ByVal fullKeyPath As String, ByVal valueName As String,
		                                   ByVal value As Object, ByVal valueKind As RegistryValueKind)

			If ExpandSystemRoot AndAlso valueKind = RegistryValueKind.String Then
				Dim _s As String = CStr(value)
				If _s.Contains("%SystemRoot%") Then valueKind = RegistryValueKind.ExpandString
				If _s.Contains(WindowsFolderPath) Then
					value = _s.Replace(WindowsFolderPath, "%SystemRoot%")
					valueKind = RegistryValueKind.ExpandString
				End If
			End If

			If RaiseEvents Then
				RaiseEvent ValueChanged(New RegistryValueChangedArgs(fullKeyPath, valueName, value, valueKind))
			End If

			Registry.SetValue(fullKeyPath, valueName, value, valueKind)
		End Sub

		''' <summary>
		''' Deletes instead of writing only when eqaccess is True, PreserveDefaults is False, and
		''' value equals compare_value. The comparison is late-bound on Object, so an Integer 0 and
		''' a String "0" compare equal. With the default eqaccess False it always writes.
		''' </summary>
		Public Shared Sub WriteValueUnlessDefault(ByVal fullKeyPath As String, ByVal valueName As String,
		                                          ByVal value As Object, Optional eqaccess As Boolean = False, Optional compare_value As Object = Nothing)

			If eqaccess AndAlso PreserveDefaults = False AndAlso value = compare_value Then
				DeleteValue(fullKeyPath, valueName)
			Else
				WriteValueToPath(fullKeyPath, valueName, value, Global.Shell.RegistryHelper.GetValueKindOf(value))
			End If
		End Sub

		''' <summary>
		''' Builds a full path from regClient.Name, so it takes the path-based route and its
		''' narrower %SystemRoot% test.
		''' </summary>
		Public Shared Sub WriteKeySubValue(ByVal regClient As RegistryKey, ByVal subKey As String,
		                                   ByVal ValueName As String, ByVal value As Object)

			WriteValueToPath(regClient.Name & "\" & subKey, ValueName, value, Global.Shell.RegistryHelper.GetValueKindOf(value))
		End Sub

		''' <summary>
		''' Unlike WriteValueUnlessDefault, equality deletes the value even when PreserveDefaults is
		''' set. For value 0 and compare_value 0 the value is removed; for 1 it is written.
		''' </summary>
		Public Shared Sub WriteValueUnlessEqual(ByVal fullKeyPath As String, ByVal ValueName As String,
		                                        ByVal value As Object, ByVal compare_value As Object)

			If value = compare_value Then
				DeleteValue(fullKeyPath, ValueName)
			Else
				WriteValueToPath(fullKeyPath, ValueName, value, Global.Shell.RegistryHelper.GetValueKindOf(value))
			End If
		End Sub

		''' <summary>
		''' Same rule as WriteValueUnlessEqual for an open key. Writes go through
		''' WriteValueWithRedirect, so the broader environment-name test applies.
		''' </summary>
		Public Shared Sub WriteKeyValueUnlessEqual(ByVal regClient As RegistryKey, ByVal ValueName As String,
		                                           ByVal value As Object, ByVal compare_value As Object)

			If value = compare_value Then
				DeleteValueFromKey(regClient, ValueName)
			Else
				WriteValueWithRedirect(regClient, ValueName, value, Global.Shell.RegistryHelper.GetValueKindOf(value))
			End If
		End Sub

		''' <summary>
		''' compareAccess picks what is stored: value when True, compare_disabled_value when False.
		''' Either state can delete instead when its bit is set in ignoreError and PreserveDefaults
		''' is False. For example, ignoreError = DeleteWhenFalse with compareAccess False removes
		''' the value.
		''' </summary>
		Public Shared Sub WriteConditionalValue(ByVal compareAccess As Boolean,
		                                        ByVal fullKeyPath As String, ByVal ValueName As String,
		                                        ByVal value As Object, ByVal compare_disabled_value As Object,
		                                        Optional ByVal ignoreError As DefaultValueAction = DefaultValueAction.None)

			If compareAccess Then
				If PreserveDefaults = False AndAlso (ignoreError And DefaultValueAction.DeleteWhenTrue) <> 0 Then
					DeleteValue(fullKeyPath, ValueName)
				Else
					WriteValueToPath(fullKeyPath, ValueName, value, Global.Shell.RegistryHelper.GetValueKindOf(value))
				End If
			ElseIf PreserveDefaults = False AndAlso (ignoreError And DefaultValueAction.DeleteWhenFalse) <> 0 Then
				DeleteValue(fullKeyPath, ValueName)
			Else
				WriteValueToPath(fullKeyPath, ValueName, compare_disabled_value, Global.Shell.RegistryHelper.GetValueKindOf(compare_disabled_value))
			End If
		End Sub


		''' <summary>
		''' The test is an exclusive-or: the value is written when compareAccess equals eqaccess and
		''' deleted when they differ. With the default eqaccess True, True writes and False deletes.
		''' PreserveDefaults is not consulted here.
		''' </summary>
		Public Shared Sub WriteValueIfFlagDiffers(ByVal compareAccess As Boolean,
		                                          ByVal fullKeyPath As String, ByVal ValueName As String,
		                                          ByVal value As Object, Optional ByVal eqaccess As Boolean = True)

			If (compareAccess And Not eqaccess) Or (Not compareAccess And eqaccess) Then
				DeleteValue(fullKeyPath, ValueName)
			Else
				WriteValueToPath(fullKeyPath, ValueName, value, Global.Shell.RegistryHelper.GetValueKindOf(value))
			End If
		End Sub

		''' <summary>
		''' A one-element array lets single and multiple deletes share the same helper call.
		''' </summary>
		Public Shared Sub DeleteValue(ByVal fullKeyPath As String, ByVal ValueName As String)
			If RaiseEvents Then
				RaiseEvent ValueDeleted(New RegistryValueDeletedArgs(fullKeyPath, ValueName))
			End If
			Global.Shell.RegistryHelper.DeleteValues(fullKeyPath, New String() {ValueName})
		End Sub

		''' <summary>
		''' One ValueDeleted event is raised per name before the single bulk delete; an empty array
		''' raises none.
		''' </summary>
		Public Shared Sub DeleteValues(ByVal fullKeyPath As String, ByVal valuename As String())
			If RaiseEvents Then
				For Each s As String In valuename
					RaiseEvent ValueDeleted(New RegistryValueDeletedArgs(fullKeyPath, s))
				Next
			End If
			Global.Shell.RegistryHelper.DeleteValues(fullKeyPath, valuename)
		End Sub

		''' <summary>
		''' Passing False means a missing value is ignored instead of throwing.
		''' </summary>
		Public Shared Sub DeleteValueFromKey(ByVal regClient As RegistryKey, ByVal name As String)
			If RaiseEvents Then
				RaiseEvent ValueDeleted(New RegistryValueDeletedArgs(regClient.Name, name))
			End If
			regClient.DeleteValue(name, False)
		End Sub

		''' <summary>
		''' name is a sub-key of regClient. The full path is rebuilt from regClient.Name, so the
		''' delete goes through the path-based helper and its event.
		''' </summary>
		Public Shared Sub DeleteNamedValue(ByVal regClient As RegistryKey, ByVal name As String, ByVal valueName As String)
			DeleteValue(regClient.Name & "\" & name, valueName)
		End Sub

		''' <summary>
		''' KeyCreated is raised before the key is opened or created, even when it already exists.
		''' Pass event False to suppress it for this call.
		''' </summary>
		Public Shared Function OpenKeyTracked(ByVal fullKeyPath As String, Optional ByVal [event] As Boolean = True) As RegistryKey

			If RaiseEvents And [event] Then
				RaiseEvent KeyCreated(New RegistryKeyCreatedArgs(fullKeyPath))
			End If
			Return Global.Shell.RegistryHelper.CreateKey(fullKeyPath)
		End Function

		''' <summary>
		''' KeyDeleted carries regClient.Name; the delete is then requested on the key itself
		''' through an empty sub-key name.
		''' </summary>
		Public Shared Sub DeleteKeyTree(ByVal regClient As RegistryKey)
			If RaiseEvents Then
				RaiseEvent KeyDeleted(New RegistryKeyDeletedArgs(regClient.Name))
			End If
			regClient.DeleteSubKeyTree(String.Empty)
		End Sub

		Public Shared Sub DeleteKeyByPath(ByVal fullKeyPath As String)
			If RaiseEvents Then
				RaiseEvent KeyDeleted(New RegistryKeyDeletedArgs(fullKeyPath))
			End If
			Global.Shell.RegistryHelper.DeleteKey(fullKeyPath)
		End Sub

		''' <summary>
		''' The child is opened writable because deleting its tree needs write access.
		''' </summary>
		Public Shared Sub DeleteSubKeyByName(ByVal regclient As RegistryKey, ByVal name As String)
			DeleteKeyTree(regclient.OpenSubKey(name, True))
		End Sub

		Public Shared Sub MoveKey(ByVal path As String, ByVal key As String)
			If RaiseEvents Then
				RaiseEvent KeyMoved(New RegistryKeyMovedArgs(path, key))
			End If
			Global.Shell.RegistryHelper.MoveKey(path, key)
		End Sub

		''' <summary>
		''' Cчитывает значение, необходимое в данном контексте
		''' </summary>
		''' <param name="value_if_missing">Значение по умолчанию</param>
		Public Shared Function ReadValue(ByVal regClient As RegistryKey, ByVal name As String, ByVal value_if_missing As Object) As Object

			' Reads the raw data without expanding environment names, so expansion below goes
			' through ExpandPathVariables. A missing value returns value_if_missing, and so does a
			' value whose type differs from the default's type: with an Integer stored and "" as
			' the default, "" comes back. A Nothing default skips the type check.
			Dim _value As Object = regClient.GetValue(name, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)

			' Если значение не найдено или имеет другой тип, возвращаем значение по умолчанию
			If _value Is Nothing Then
				Return value_if_missing
			ElseIf value_if_missing IsNot Nothing AndAlso _value.GetType() IsNot value_if_missing.GetType() Then
				Return value_if_missing
			End If

			' Only data stored as ExpandString is expanded; a plain String containing %SystemRoot%
			' comes back as stored.
			If Not DisableExpandStrings Then
				Dim _kind As RegistryValueKind = regClient.GetValueKind(name)
				If _kind = RegistryValueKind.ExpandString Then _value = ExpandPathVariables(CStr(_value))
			End If

			Return _value
		End Function

		Public Shared Function ReadValueFromPath(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Object) As Object
			Dim regclient As RegistryKey = Global.Shell.RegistryHelper.OpenKeyWithAccess(fullKeyPath, False)
			' A key that cannot be opened counts as a missing value.
			If regclient Is Nothing Then
				Return value_if_missing
			End If
			Return ReadValue(regclient, name, value_if_missing)
		End Function

		Public Shared Function ReadValueOfKind(ByVal regClient As RegistryKey, ByVal name As String,
		                                       ByVal value_if_missing As Object, ByVal expectedKind As RegistryValueKind) As Object

			' Если значение не найдено или имеет другой тип, возвращаем значение по умолчанию
			Dim _value As Object = ReadValue(regClient, name, Nothing)
			' ReadValue gets Nothing as its default, so its type check is skipped and only the
			' registry kind decides.
			If _value Is Nothing Then Return value_if_missing

			' The kinds are compared with a bitwise And, not equality. String (1) against
			' ExpandString (2) gives 0 and returns the default, while String (1) against Binary
			' (3) gives 1 and returns the value.
			If (regClient.GetValueKind(name) And expectedKind) <> 0 Then
				Return _value
			Else
				Return value_if_missing
			End If
		End Function

		Public Shared Function ReadSubKeyValue(ByVal regClient As RegistryKey, ByVal subKey As String, ByVal name As String,
		                                       ByVal value_if_missing As Object) As Object

			' subKey is opened relative to regClient; a missing sub-key returns value_if_missing.
			Dim regsubclient As RegistryKey = regClient.OpenSubKey(subKey)
			If regsubclient Is Nothing Then
				Return value_if_missing
			End If
			Return ReadValue(regsubclient, name, value_if_missing)
		End Function

		Public Shared Function ReadPathValueOfKind(ByVal fullKeyPath As String, ByVal [name] As String,
		                                           ByVal value_if_missing As Object,
		                                           ByVal expectedKind As RegistryValueKind) As Object

			' Path form of ReadValueOfKind; a key that cannot be opened returns the default.
			Dim regclient As RegistryKey = Global.Shell.RegistryHelper.OpenKeyWithAccess(fullKeyPath, False)
			If regclient Is Nothing Then
				Return value_if_missing
			End If
			Return ReadValueOfKind(regclient, [name], value_if_missing, expectedKind)
		End Function

		''' <summary>
		''' A missing value, or one CInt cannot convert such as "abc" or binary data, returns
		''' value_if_missing. Out of range, replace True clamps to the nearer bound and replace
		''' False returns value_if_missing. With a range of 0 to 10, a stored 15 gives 10 or the
		''' default.
		''' </summary>
		Public Shared Function ReadIntClamped(ByVal fullKeyPath As String, ByVal [name] As String,
		                                      ByVal value_if_missing As Integer,
		                                      ByVal minValue As Integer, ByVal maxValue As Integer,
		                                      Optional ByVal replace As Boolean = False) As Integer

			Dim _value As Object = ReadValueFromPath(fullKeyPath, [name], Nothing)

			' Если значение не найдено, возвращаем значение по умолчанию
			If _value Is Nothing Then
				Return value_if_missing
			End If

			Dim _int As Integer

			' A DWORD arrives as an Integer; other data, such as the string "12", goes through
			' CInt.
			If TypeOf (_value) Is Integer Then
				_int = CType(_value, Integer)
			Else
				Try
					_int = CInt(_value)
				Catch ex As Exception
					Return value_if_missing
				End Try
			End If

			If _int >= minValue AndAlso _int <= maxValue Then
				Return _int
			ElseIf replace Then
				If _int < minValue Then
					Return minValue
				ElseIf _int > maxValue Then
					Return maxValue
				End If
			Else
				Return value_if_missing
			End If
		End Function

		''' <summary>
		''' Out-of-range values give value_if_outrange, so a bad value and a missing one can map to
		''' different results. With a range of 1 to 5, a stored 9 and value_if_outrange 3, it
		''' returns 3.
		''' </summary>
		Public Shared Function ReadIntInRange(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Integer,
		                                      ByVal minValue As Integer, ByVal maxValue As Integer, ByVal value_if_outrange As Integer) As Integer

			Dim _value As Object = ReadValueFromPath(fullKeyPath, name, Nothing)

			' Если значение не найдено, возвращаем значение по умолчанию
			If _value Is Nothing Then Return value_if_missing

			Dim _int As Integer

			If TypeOf (_value) Is Integer Then
				_int = CType(_value, Integer)
			Else
				Try
					_int = CInt(_value)
				Catch ex As Exception
					Return value_if_missing
				End Try
			End If

			If _int < minValue Or _int > maxValue Then
				Return value_if_outrange
			Else
				Return _int
			End If
		End Function

		''' <summary>
		''' With UseSystemRootReplacement, only two tokens are handled, case-insensitively, and only
		''' one per call. %SystemRoot% is checked first, so in a string holding both, %ProgramFiles%
		''' is left as is, and other variables pass through unchanged. Without the flag,
		''' Environment.ExpandEnvironmentVariables expands every variable.
		''' </summary>
		Public Shared Function ExpandPathVariables(ByVal value As String) As String

			If UseSystemRootReplacement Then
				If value.ToString.ToLower.Contains("%systemroot%") Then
					Return Strings.Replace(value, "%SystemRoot%", WindowsFolderPath, Compare:=CompareMethod.Text)
				ElseIf value.ToString.ToLower.Contains("%programfiles%") Then
					Return Strings.Replace(value, "%ProgramFiles%", ProgramFilesFolderPath, Compare:=CompareMethod.Text)
				End If
			Else
				Return Environment.ExpandEnvironmentVariables(value)
			End If

			Return value
		End Function
	End Class
End Namespace
