' Wraps one registry class key and exposes its display text, icons, flags, verbs and context menu
' handlers as properties that read from and write back to that key. The key is either a CLSID
' under the machine Classes\CLSID key or, with bRootKey, an entry directly under Classes. The
' constructor resolves and opens the key and records whether it exists and whether it can be
' written; many writers check both before touching it. Display-text setters first copy the current
' value to the same name plus "-", and ClearDisplayValues copies those backups back. A per-user
' Explorer CLSID key (sName32) holds name and icon overrides, which ResolvedName and EffectiveIcon
' prefer; shared functions list namespace and non-enumerated entries and create new CLSID keys.
Imports c
Imports c.d.a

Namespace App
Friend NotInheritable Class ShellClass
	''' <summary>
	''' Keeps the name passed to the constructor unchanged even when sKey is redirected to a class
	''' key; the policy, hidden-icon and namespace properties key their entries by it.
	''' </summary>
	Public ClassId As String
	''' <summary>
	''' Full path of the wrapped key, built from hkRoot.Name and sKey; backups, restores and the
	''' CreatedWithWellaLor setter go through this path rather than through hkParentKey.
	''' </summary>
	Public KeyPath As String

	Private hkRoot As Microsoft.Win32.RegistryKey
	Private hkParentKey As Microsoft.Win32.RegistryKey
	Private sKey As String 'e.g. "Something.ext" or "EXTFile" etc
	''' <summary>
	''' Per-user Explorer CLSID path for sKey that holds the name and icon overrides; it is built
	''' even when the class key itself is missing.
	''' </summary>
	Private sName32 As String
	''' <summary>
	''' True when the key could not be opened; Delete also sets it, so members guarded by it stop
	''' touching the key afterwards.
	''' </summary>
	Public IsMissing As Boolean
	''' <summary>
	''' Passed to TryOpenKey in the constructor and assigned nowhere else here; writers exit when it
	''' is False.
	''' </summary>
	Private bItemCanBeWritten As Boolean

	''' <summary>
	''' With bRootKey and bUseDefaultForSKey, the extension's default value names a class key, which
	''' is used only if that key exists. For example, ".txt" with default "txtfile" wraps
	''' Classes\txtfile, while an empty or dangling default falls back to ".txt". Without bRootKey,
	''' sExtension is taken as a subkey of Classes\CLSID.
	''' </summary>
	Sub New(ByVal sExtension As String, Optional ByVal bRootKey As Boolean = False, Optional ByVal bUseDefaultForSKey As Boolean = True)
		ClassId = sExtension
		sKey = sExtension
		If bRootKey Then
			hkRoot = Global.Shell.RegistryHelper.OpenKeyWithAccess(RegistryRedirector.LocalMachineSoftware & "Classes", False)
			If bUseDefaultForSKey Then
				sKey = CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware & "Classes\" & sExtension, "", ""))
				If sKey.Length > 0 Then
					If Not Global.Shell.RegistryHelper.KeyExists(RegistryRedirector.LocalMachineSoftware & "Classes\" & sKey) Then sKey = sExtension
				Else
					sKey = sExtension
				End If
			End If
		Else
			hkRoot = Global.Shell.RegistryHelper.OpenKeyWithAccess(RegistryRedirector.LocalMachineSoftware & "Classes\CLSID", False)
		End If

		' Depends on hkRoot having opened, since its Name forms the path.
		KeyPath = hkRoot.Name & "\" & sKey
		hkParentKey = Global.Shell.RegistryHelper.TryOpenKey(KeyPath, bItemCanBeWritten)
		IsMissing = hkParentKey Is Nothing
		sName32 = RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" & sKey
	End Sub

	''' <summary>
	''' Flags are stored by presence: True writes an empty value with the given name and False
	''' deletes it.
	''' </summary>
	Private Sub SetCommon(ByVal sName As String, ByVal bValue As Boolean)
		If IsMissing Or Not bItemCanBeWritten Then Exit Sub
		If bValue Then
			RegistryRedirector.WriteValueAutoKind(hkParentKey, sName, "")
		Else
			RegistryRedirector.DeleteValueFromKey(hkParentKey, sName)
		End If
	End Sub

	''' <summary>
	''' Both overloads exit without writing when the key is missing or read-only, so callers need no
	''' checks of their own.
	''' </summary>
	Private Sub SetCommon(ByVal sName As String, ByVal sValue As String)
		If IsMissing Or Not bItemCanBeWritten Then Exit Sub
		RegistryRedirector.WriteKeyValueUnlessEqual(hkParentKey, sName, sValue, "")
	End Sub

	''' <summary>
	''' Copies a value to the same name plus "-" in the same key, keeping its kind and leaving
	''' environment references unexpanded, so RestoreValue can put it back exactly; the default
	''' value "" is backed up as "-". Each call replaces any earlier backup, and any failure, such
	''' as a missing value or key, is swallowed with no backup made.
	''' </summary>
	Private Sub BackupValue(ByVal sKeyPath As String, ByVal sValueName As String)
		Try
			Dim key As Microsoft.Win32.RegistryKey = Global.Shell.RegistryHelper.OpenKeyWithAccess(sKeyPath, True)
			key.SetValue(sValueName & "-", key.GetValue(sValueName, Nothing, Microsoft.Win32.RegistryValueOptions.DoNotExpandEnvironmentNames), key.GetValueKind(sValueName))
		Catch
		End Try
	End Sub

	''' <summary>
	''' Reverse of BackupValue: copies the "-" value back onto the name using the backup's kind and
	''' leaves the backup in place; a missing backup is swallowed.
	''' </summary>
	Private Sub RestoreValue(ByVal sKeyPath As String, ByVal sValueName As String)
		Try
			Dim key As Microsoft.Win32.RegistryKey = Global.Shell.RegistryHelper.OpenKeyWithAccess(sKeyPath, True)
			key.SetValue(sValueName, key.GetValue(sValueName & "-", Nothing, Microsoft.Win32.RegistryValueOptions.DoNotExpandEnvironmentNames), key.GetValueKind(sValueName & "-"))
		Catch
		End Try
	End Sub

#Region "Properties"
	''' <summary>
	''' Reads and writes the default value of the DefaultIcon subkey; the setter backs up the old
	''' value first so ClearDisplayValues can restore it.
	''' </summary>
	Public Property DefaultIcon() As String
		Get
			If IsMissing Then Return ""
			Return CStr(RegistryRedirector.ReadSubKeyValue(hkParentKey, "DefaultIcon", "", ""))
		End Get
		Set(ByVal sValue As String)
			If IsMissing Or Not bItemCanBeWritten Then Exit Property
			BackupValue(KeyPath & "\DefaultIcon", "")
			RegistryRedirector.WriteKeySubValue(hkParentKey, "DefaultIcon", "", sValue)
		End Set
	End Property

	''' <summary>
	''' The text getters pass the raw value through ResolveIndirectString. Their setters back up the
	''' old value before SetCommon writes, and SetCommon skips the write on a missing or read-only
	''' key.
	''' </summary>
	Public Property DisplayName() As String
		Get
			If IsMissing Then Return ""
			Return RegistryRedirector.ResolveIndirectString(CStr(RegistryRedirector.ReadValue(hkParentKey, "", "")), True, True)
		End Get
		Set(ByVal Desc As String)
			BackupValue(KeyPath, "")
			SetCommon("", Desc)
		End Set
	End Property

	Public Property LocalizedName() As String
		Get
			If IsMissing Then Return ""
			Return RegistryRedirector.ResolveIndirectString(CStr(RegistryRedirector.ReadValue(hkParentKey, "LocalizedString", "")), True, True)
		End Get
		Set(ByVal Desc As String)
			BackupValue(KeyPath, "LocalizedString")
			SetCommon("LocalizedString", Desc)
		End Set
	End Property

	''' <summary>
	''' InfoTip, QuickTip and TileInfo follow the same resolve-on-read and backup-then-write
	''' pattern, each under its own value name.
	''' </summary>
	Public Property InfoTip() As String
		Get
			If IsMissing Then Return ""
			Return RegistryRedirector.ResolveIndirectString(CStr(RegistryRedirector.ReadValue(hkParentKey, "InfoTip", "")), True, True)
		End Get
		Set(ByVal Desc As String)
			BackupValue(KeyPath, "InfoTip")
			SetCommon("InfoTip", Desc)
		End Set
	End Property

	Public Property QuickTip() As String
		Get
			If IsMissing Then Return ""
			Return RegistryRedirector.ResolveIndirectString(CStr(RegistryRedirector.ReadValue(hkParentKey, "QuickTip", "")), True, True)
		End Get
		Set(ByVal Desc As String)
			BackupValue(KeyPath, "QuickTip")
			SetCommon("QuickTip", Desc)
		End Set
	End Property

	Public Property TileInfo() As String
		Get
			If IsMissing Then Return ""
			Return RegistryRedirector.ResolveIndirectString(CStr(RegistryRedirector.ReadValue(hkParentKey, "TileInfo", "")), True, True)
		End Get
		Set(ByVal Desc As String)
			BackupValue(KeyPath, "TileInfo")
			SetCommon("TileInfo", Desc)
		End Set
	End Property

	''' <summary>
	''' Per-user icon override stored under sName32\DefaultIcon, independent of IsMissing; setting
	''' an empty string deletes that subkey instead of writing an empty value.
	''' </summary>
	Public Property ExplorerDefaultIcon() As String
		Get
			Return CStr(RegistryRedirector.ReadValueFromPath(sName32 & "\DefaultIcon", "", ""))
		End Get
		Set(ByVal sValue As String)
			If sValue.Length = 0 Then
				RegistryRedirector.DeleteKeyByPath(sName32 & "\DefaultIcon")
			Else
				RegistryRedirector.WriteValueUnlessDefault(sName32 & "\DefaultIcon", "", sValue, False, Nothing)
			End If
		End Set
	End Property

	''' <summary>
	''' Per-user name override, kept as the default value of sName32.
	''' </summary>
	Public Property ExplorerDisplayName() As String
		Get
			Return RegistryRedirector.ResolveIndirectString(CStr(RegistryRedirector.ReadValueFromPath(sName32, "", "")), True, True)
		End Get
		Set(ByVal Desc As String)
			RegistryRedirector.WriteValueUnlessDefault(sName32, "", Desc, True, "")
		End Set
	End Property

	''' <summary>
	''' Takes the first usable name in order: the Explorer override, then LocalizedString, then the
	''' default value. A candidate is skipped when it is empty or still starts with "@" after
	''' resolution; for example, an empty override and LocalizedString "My Files" return "My Files".
	''' Each mention of a property is a fresh registry read.
	''' </summary>
	Public ReadOnly Property ResolvedName() As String
		Get
			If ExplorerDisplayName.Length > 0 And Not ExplorerDisplayName.StartsWith("@") Then
				Return ExplorerDisplayName
			ElseIf LocalizedName.Length > 0 And Not LocalizedName.StartsWith("@") Then
				Return LocalizedName
			Else : Return Me.DisplayName
			End If
		End Get
	End Property

	''' <summary>
	''' A non-empty per-user override wins; otherwise the class key's own DefaultIcon is used.
	''' </summary>
	Public ReadOnly Property EffectiveIcon() As String
		Get
			If ExplorerDefaultIcon.Length > 0 Then Return ExplorerDefaultIcon
			Return Me.DefaultIcon
		End Get
	End Property

	''' <summary>
	''' The flag getters pass hkParentKey to RegistryKeyChecker without checking IsMissing; the
	''' setters store the flag by presence through SetCommon.
	''' </summary>
	Public Property IsShortcut() As Boolean
		Get
			Return Global.Shell.d.a.RegistryKeyChecker.amb(hkParentKey, "IsShortcut", False)
		End Get
		Set(ByVal Value As Boolean)
			SetCommon("IsShortcut", Value)
		End Set
	End Property

	Public Property NeverShowExt() As Boolean
		Get
			Return Global.Shell.d.a.RegistryKeyChecker.amb(hkParentKey, "NeverShowExt", False)
		End Get
		Set(ByVal Value As Boolean)
			SetCommon("NeverShowExt", Value)
		End Set
	End Property

	Public Property AlwaysShowExt() As Boolean
		Get
			Return Global.Shell.d.a.RegistryKeyChecker.amb(hkParentKey, "AlwaysShowExt", False)
		End Get
		Set(ByVal Value As Boolean)
			SetCommon("AlwaysShowExt", Value)
		End Set
	End Property

	''' <summary>
	''' Builds one entry per subkey of shell, with the same label and command fallbacks as
	''' ShellVerb.FromKey; a missing key or shell subkey gives an empty array.
	''' </summary>
	Public ReadOnly Property Verbs() As ShellVerb()
		Get
			If IsMissing Then Return New ShellVerb() {}
			Dim VerbList As List(Of ShellVerb)
			Dim hkShellKey As Microsoft.Win32.RegistryKey = hkParentKey.OpenSubKey("shell")
			If hkShellKey Is Nothing Then Return New ShellVerb() {}
			VerbList = New List(Of ShellVerb)

			For Each Verb As String In hkShellKey.GetSubKeyNames()
				Dim sVerbName As String = RegistryRedirector.ResolveIndirectString(CStr(RegistryRedirector.ReadSubKeyValue(hkShellKey, Verb, "MUIverb", "")), True, True)
				If sVerbName.Length = 0 Then sVerbName = RegistryRedirector.ResolveIndirectString(CStr(RegistryRedirector.ReadSubKeyValue(hkShellKey, Verb, "", "")), True, True)
				If sVerbName.Length = 0 Then sVerbName = Verb
				Dim sCommand As String = CStr(RegistryRedirector.ReadSubKeyValue(hkShellKey, Verb & "\command", "", ""))
				VerbList.Add(New ShellVerb(Verb, sVerbName, sCommand))
			Next : Return VerbList.ToArray
		End Get
	End Property

	''' <summary>
	''' Uses the verb named by the shell key's default value. When that value is absent or empty, it
	''' uses "Open" if such a subkey exists, otherwise the first subkey name. The SubKeyCount check
	''' guarantees that GetSubKeyNames()(0) has an element.
	''' </summary>
	Public ReadOnly Property DefaultVerb() As ShellVerb
		Get
			If IsMissing Then Return Nothing
			Dim hkShellKey As Microsoft.Win32.RegistryKey = hkParentKey.OpenSubKey("shell")
			If hkShellKey Is Nothing Then Return Nothing
			If hkShellKey.SubKeyCount = 0 Then Return Nothing
			Dim sDefaultVerb As String = CStr(hkShellKey.GetValue(""))
			If sDefaultVerb Is Nothing Then
				If hkShellKey.OpenSubKey("Open") IsNot Nothing Then
					sDefaultVerb = "Open"
				Else : sDefaultVerb = hkShellKey.GetSubKeyNames()(0)
				End If
			ElseIf sDefaultVerb.Length = 0 Then
				If hkShellKey.OpenSubKey("Open") IsNot Nothing Then
					sDefaultVerb = "Open"
				Else : sDefaultVerb = hkShellKey.GetSubKeyNames()(0)
				End If
			End If
			Return ShellVerb.FromKey(hkShellKey, sDefaultVerb)
		End Get
	End Property

	''' <summary>
	''' Raw default value of the Shell subkey, without the fallbacks that DefaultVerb applies.
	''' </summary>
	Public Property DefaultVerbName() As String
		Get
			If IsMissing Then Return ""
			Return CStr(RegistryRedirector.ReadSubKeyValue(hkParentKey, "Shell", "", ""))
		End Get
		Set(ByVal Verb As String)
			RegistryRedirector.WriteKeySubValue(hkParentKey, "Shell", "", Verb)
		End Set
	End Property

	''' <summary>
	''' Writes the label as the verb key's default value and the command under its Command subkey;
	''' the string overload below does the same from separate arguments.
	''' </summary>
	Public Sub AddVerb(ByVal VerbInfo As ShellVerb)
		RegistryRedirector.WriteKeySubValue(hkParentKey, "Shell\" & VerbInfo.VerbName, "", VerbInfo.Label)
		RegistryRedirector.WriteKeySubValue(hkParentKey, "Shell\" & VerbInfo.VerbName & "\Command", "", VerbInfo.Command)
	End Sub

	Public Sub AddVerb(ByVal sSystemName As String, ByVal sDisplayName As String, ByVal sCommand As String)
		RegistryRedirector.WriteKeySubValue(hkParentKey, "Shell\" & sSystemName, "", sDisplayName)
		RegistryRedirector.WriteKeySubValue(hkParentKey, "Shell\" & sSystemName & "\Command", "", sCommand)
	End Sub

	''' <summary>
	''' Deletes the verb's key by full path under hkParentKey.Name.
	''' </summary>
	Public Sub RemoveVerb(ByVal sVerbName As String)
		If IsMissing Then Exit Sub
		If Not bItemCanBeWritten Then Exit Sub
		RegistryRedirector.DeleteKeyByPath(hkParentKey.Name & "\Shell\" & sVerbName)
	End Sub

	''' <summary>
	''' Returns one ShellVerb per subkey of shellex\ContextMenuHandlers: VerbName is the subkey
	''' name, Label is a display name and Command is the handler's InProcServer32 default value. The
	''' CLSID is looked up by the subkey's default value first, then by the subkey name, which
	''' covers handlers named by CLSID as well as ones holding it as their default value.
	''' </summary>
	Public ReadOnly Property ContextMenuHandlers() As List(Of ShellVerb)
		Get
			If IsMissing Then Return New List(Of ShellVerb)
			Dim hkCLSID As Microsoft.Win32.RegistryKey
			Dim hkCR_Final As Microsoft.Win32.RegistryKey
			Dim hkInProcServerHullHandle As Microsoft.Win32.RegistryKey
			Dim Handlers As List(Of ShellVerb)
			Dim hkNewHandlers As Microsoft.Win32.RegistryKey = hkParentKey.OpenSubKey("shellex\ContextMenuHandlers")
			Handlers = New List(Of ShellVerb)
			If hkNewHandlers Is Nothing Then Return Handlers
			hkCLSID = Global.Shell.RegistryHelper.OpenKeyWithAccess(RegistryRedirector.LocalMachineSoftware & "Classes\CLSID", False)
			Dim hFinalInProcServer32 As String
			Dim sNewHandlerName As String
			Dim fcmiCmt As ShellVerb

			For Each H As String In hkNewHandlers.GetSubKeyNames
				' Reset for each handler so one without a CLSID entry or InProcServer32 reports an
				' empty command instead of the previous handler's.
				hFinalInProcServer32 = ""
				sNewHandlerName = CStr(RegistryRedirector.ReadSubKeyValue(hkNewHandlers, H, "", ""))
				If sNewHandlerName.Length > 0 Then
					hkCR_Final = hkCLSID.OpenSubKey(sNewHandlerName)
					If hkCR_Final Is Nothing Then hkCR_Final = hkCLSID.OpenSubKey(H)
				Else : hkCR_Final = hkCLSID.OpenSubKey(H)
				End If

				If hkCR_Final IsNot Nothing Then
					hkInProcServerHullHandle = hkCR_Final.OpenSubKey("InProcServer32")
					If hkInProcServerHullHandle IsNot Nothing Then
						hFinalInProcServer32 = CStr(RegistryRedirector.ReadValue(hkInProcServerHullHandle, "", ""))
					Else : hFinalInProcServer32 = ""
					End If
					' A default value on the CLSID key replaces the label; otherwise the label
					' stays the handler key's own default value, which may be empty.
					If hkCR_Final.GetValue("") IsNot Nothing Then
						sNewHandlerName = CStr(RegistryRedirector.ReadValue(hkCR_Final, "", ""))
					End If
				End If
				' Handlers are listed even when no CLSID key was found for them.
				fcmiCmt = New ShellVerb(H, sNewHandlerName, hFinalInProcServer32)
				Handlers.Add(fcmiCmt)
			Next

			Return Handlers
		End Get
	End Property

	''' <summary>
	''' Removes only the handler's subkey under the class; the CLSID registration it points to is
	''' left alone.
	''' </summary>
	Public Sub RemoveContextMenuHandler(ByVal sHandlerName As String)
		If IsMissing Then Exit Sub
		If Not bItemCanBeWritten Then Exit Sub
		RegistryRedirector.DeleteKeyByPath(hkParentKey.Name & "\Shellex\ContextMenuHandlers\" & sHandlerName)
	End Sub
#End Region

	''' <summary>
	''' Copies back each "-" backup made by the display setters, covering the same six values;
	''' values never backed up stay as they are because RestoreValue swallows the failure.
	''' </summary>
	Public Sub ClearDisplayValues()
		RestoreValue(KeyPath & "\DefaultIcon", "")
		RestoreValue(KeyPath, "")
		RestoreValue(KeyPath, "LocalizedString")
		RestoreValue(KeyPath, "InfoTip")
		RestoreValue(KeyPath, "QuickTip")
		RestoreValue(KeyPath, "TileInfo")
	End Sub

	''' <summary>
	''' Removes the per-user override key at sName32.
	''' </summary>
	Public Sub DeleteExplorerKey()
		RegistryRedirector.DeleteKeyByPath(sName32)
	End Sub

	''' <summary>
	''' Skips missing or read-only keys; otherwise hands hkParentKey to RegistryKeyChecker, removes
	''' the per-user override key and marks the object missing.
	''' </summary>
	Public Sub Delete()
		If IsMissing Or Not bItemCanBeWritten Then Exit Sub
		Global.Shell.d.a.RegistryKeyChecker.amb(hkParentKey)
		DeleteExplorerKey()
		IsMissing = True
	End Sub

	''' <summary>
	''' Reads the value named ClassId under PoliciesKey\nonenum as a boolean, False when absent; the
	''' setter writes 1 for True and uses DeleteWhenFalse for False.
	''' </summary>
	Public ReadOnly Property IsNonEnumerated() As Boolean
		Get
			Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PoliciesKey & "\nonenum", ClassId, False)
		End Get
	End Property

	Public WriteOnly Property SetNonEnumerated() As Boolean
		Set(ByVal Value As Boolean)
			RegistryRedirector.WriteConditionalValue(Value, RegistryRedirector.PoliciesKey & "\nonenum", ClassId, 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
		End Set
	End Property

	''' <summary>
	''' Hidden means a value named ClassId exists under HideDesktopIcons\NewStartPanel, whatever its
	''' data; the computer-icon pair works the same way under HideMyComputerIcons.
	''' </summary>
	Public ReadOnly Property IsDesktopIconHidden() As Boolean
		Get
			Return Global.Shell.RegistryHelper.ValueExists(RegistryRedirector.ExplorerKey & "\HideDesktopIcons\NewStartPanel", ClassId)
		End Get
	End Property

	Public WriteOnly Property SetDesktopIconHidden() As Boolean
		Set(ByVal Value As Boolean)
			RegistryRedirector.WriteValueIfFlagDiffers(Value, RegistryRedirector.ExplorerKey & "\HideDesktopIcons\NewStartPanel", ClassId, "", True)
		End Set
	End Property

	Public ReadOnly Property IsComputerIconHidden() As Boolean
		Get
			Return Global.Shell.RegistryHelper.ValueExists(RegistryRedirector.ExplorerKey & "\HideMyComputerIcons", ClassId)
		End Get
	End Property

	Public WriteOnly Property SetComputerIconHidden() As Boolean
		Set(ByVal Value As Boolean)
			RegistryRedirector.WriteValueIfFlagDiffers(Value, RegistryRedirector.ExplorerKey & "\HideMyComputerIcons", ClassId, "", True)
		End Set
	End Property

	''' <summary>
	''' Marker value that CreateClass adds to every key it creates; the setter writes through
	''' KeyPath rather than hkParentKey.
	''' </summary>
	Public Property CreatedWithWellaLor() As Boolean
		Get
			Return Global.Shell.d.a.RegistryKeyChecker.amb(hkParentKey, "CreatedWithWellaLor", False)
		End Get
		Set(ByVal Value As Boolean)
			RegistryRedirector.WriteValueIfFlagDiffers(Value, KeyPath, "CreatedWithWellaLor", "", True)
		End Set
	End Property

	''' <summary>
	''' Maps a folder to the Explorer subkey that holds its NameSpace key; Count and other values
	''' give "", and callers return early for values of Count or more.
	''' </summary>
	Private Shared Function GetFolderKeyName(ByVal enItem As SpecialFolder) As String
		Select Case enItem
			Case SpecialFolder.Desktop
				Return "Desktop"
			Case SpecialFolder.MyComputer
				Return "MyComputer"
			Case SpecialFolder.NetworkNeighborhood
				Return "NetworkNeighborhood"
			Case SpecialFolder.ControlPanel
				Return "ControlPanel"
			Case Else
				Return ""
		End Select
	End Function

	''' <summary>
	''' Looks for ClassId under the folder's NameSpace key in both the per-user and the machine
	''' Explorer paths and combines the two results; for example, present only per-user gives
	''' UserOnly and present in both gives Both.
	''' </summary>
	Public ReadOnly Property GetNamespaceState(ByVal enItem As SpecialFolder) As NamespaceState
		Get
			If enItem >= SpecialFolder.Count Then Return NamespaceState.None
			Dim bTemp, bTemp2 As Boolean
			Dim sTemp, sTemp2 As String
			Dim sFolder As String = GetFolderKeyName(enItem)
			sTemp = RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer\" & sFolder & "\NameSpace\" & ClassId
			sTemp2 = RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\Explorer\" & sFolder & "\NameSpace\" & ClassId
			bTemp = Global.Shell.RegistryHelper.KeyExists(sTemp)
			bTemp2 = Global.Shell.RegistryHelper.KeyExists(sTemp2)
			If bTemp And bTemp2 Then
				Return NamespaceState.Both
			ElseIf bTemp Then
				Return NamespaceState.UserOnly
			ElseIf bTemp2 Then
				Return NamespaceState.MachineOnly
			End If
			Return NamespaceState.None
		End Get
	End Property

	''' <summary>
	''' None deletes both entries; each other state opens only the paths it names through
	''' OpenKeyTracked and deletes nothing.
	''' </summary>
	Public WriteOnly Property SetNamespaceState(ByVal enItem As SpecialFolder) As NamespaceState
		Set(ByVal enNewStatus As NamespaceState)
			If enItem >= SpecialFolder.Count Then Exit Property
			Dim sTemp, sTemp2 As String
			Dim sFolder As String = GetFolderKeyName(enItem)
			sTemp = RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer\" & sFolder & "\NameSpace\" & ClassId
			sTemp2 = RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\Explorer\" & sFolder & "\NameSpace\" & ClassId
			Select Case enNewStatus
				Case NamespaceState.None
					RegistryRedirector.DeleteKeyByPath(sTemp)
					RegistryRedirector.DeleteKeyByPath(sTemp2)
				Case NamespaceState.Both
					RegistryRedirector.OpenKeyTracked(sTemp, True)
					RegistryRedirector.OpenKeyTracked(sTemp2, True)
				Case NamespaceState.UserOnly
					RegistryRedirector.OpenKeyTracked(sTemp, True)
				Case NamespaceState.MachineOnly
					RegistryRedirector.OpenKeyTracked(sTemp2, True)
			End Select
		End Set
	End Property

	''' <summary>
	''' Collects the folder's NameSpace subkeys from the per-user path, then the machine path,
	''' keeping only those whose CLSID key exists. For Desktop, three fixed CLSIDs are added first
	''' without that check. A CLSID listed under both paths appears twice.
	''' </summary>
	Public Shared Function EnumerateNamespace(ByVal enItem As SpecialFolder) As ShellClass()
		Dim Items As New List(Of ShellClass)
		If enItem >= SpecialFolder.Count Then Return Items.ToArray
		Dim psKeyArray() As String
		Dim sTemp As String = GetFolderKeyName(enItem)
		Dim hkTempHandle As Microsoft.Win32.RegistryKey
		Dim fInfo As ShellClass
		psKeyArray = New String() {RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer\" & sTemp & "\NameSpace", RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\Explorer\" & sTemp & "\NameSpace"}
		If enItem = SpecialFolder.Desktop Then
			Items.Add(New ShellClass("{20D04FE0-3AEA-1069-A2D8-08002B30309D}"))
			Items.Add(New ShellClass("{208D2C60-3AEA-1069-A2D7-08002B30309D}"))
			Items.Add(New ShellClass("{871C5380-42A0-1069-A2EA-08002B30309D}"))
		End If

		' Index 0 is the per-user path and 1 the machine path; a path that does not open is
		' skipped.
		For I As Integer = 0 To 1
			hkTempHandle = Global.Shell.RegistryHelper.OpenKeyWithAccess(psKeyArray(I), False)
			If hkTempHandle Is Nothing Then Continue For
			For Each K As String In hkTempHandle.GetSubKeyNames()
				fInfo = New ShellClass(K)
				If Not fInfo.IsMissing Then Items.Add(fInfo)
			Next
		Next : Return Items.ToArray
	End Function

	''' <summary>
	''' Treats each value name under PoliciesKey\nonenum as a CLSID and drops names whose CLSID key
	''' is missing.
	''' </summary>
	Public Shared Function GetNonEnumerated() As ShellClass()
		Dim ncHandle As Microsoft.Win32.RegistryKey
		Dim FI As New List(Of ShellClass)
		ncHandle = Global.Shell.RegistryHelper.OpenKeyWithAccess(RegistryRedirector.PoliciesKey & "\nonenum", False)

		If ncHandle IsNot Nothing Then
			Dim fInfo As ShellClass
			For Each S As String In ncHandle.GetValueNames()
				fInfo = New ShellClass(S)
				If Not fInfo.IsMissing Then FI.Add(fInfo)
			Next
		End If : Return FI.ToArray
	End Function

	''' <summary>
	''' Builds a new ShellNewEntry on every read, passing ClassId as the type and sKey as the class
	''' key name.
	''' </summary>
	Public ReadOnly Property ShellNew() As ShellNewEntry
		Get
			Return New ShellNewEntry(ClassId, sKey)
		End Get
	End Property

	Public Shared Function ResetClass(ByVal sExtension As String) As ShellClass
		RegistryRedirector.OpenKeyTracked(RegistryRedirector.LocalMachineSoftware & "Classes\CLSID\" & sExtension, True)
		Return New ShellClass(sExtension)
	End Function

	''' <summary>
	''' Opens the CLSID key through OpenKeyTracked and marks it with CreatedWithWellaLor, then
	''' writes one of two layouts. With bQuickCreate it writes an InProcServer32 entry and an
	''' Instance\InitPropertyBag whose Target is sDataToSet; otherwise it writes Shell\Open\Command
	''' with sDataToSet as its default value. Both layouts set a ShellFolder Attributes binary
	''' value, and the returned wrapper reopens the key, so IsMissing and write access reflect the
	''' result.
	''' </summary>
	Public Shared Function CreateClass(ByVal sExtension As String, ByVal bQuickCreate As Boolean, ByVal sDataToSet As String) As ShellClass
		Dim hkNewKey As Microsoft.Win32.RegistryKey = RegistryRedirector.OpenKeyTracked(RegistryRedirector.LocalMachineSoftware & "Classes\CLSID\" & sExtension, False)
		' Marks the key as created by this tool; CreatedWithWellaLor reads this value back.
		RegistryRedirector.WriteValueAutoKind(hkNewKey, "CreatedWithWellaLor", "")

		If bQuickCreate Then
			RegistryRedirector.WriteKeySubValue(hkNewKey, "InProcServer32", "", "shdocvw.dll")
			RegistryRedirector.WriteKeySubValue(hkNewKey, "InProcServer32", "ThreadingModel", "Apartment")
			RegistryRedirector.WriteKeySubValue(hkNewKey, "Instance", "CLSID", "{0afaced1-e828-11d1-9187-b532f1e9575d}")
			RegistryRedirector.WriteKeySubValue(hkNewKey, "Instance\InitPropertyBag", "Target", sDataToSet)
			RegistryRedirector.WriteKeySubValue(hkNewKey, "Instance\InitPropertyBag", "Attributes", New Byte() {240, 0, 0, 0})
			RegistryRedirector.WriteKeySubValue(hkNewKey, "ShellFolder", "Attributes", New Byte() {50, 0, 0, 240})
		Else
			RegistryRedirector.WriteKeySubValue(hkNewKey, "Shell\Open\Command", "", sDataToSet)
			RegistryRedirector.WriteKeySubValue(hkNewKey, "ShellFolder", "Attributes", New Byte() {0, 0, 0, 0})
		End If

		Return New ShellClass(sExtension)
	End Function

	''' <summary>
	''' Plain holder for a verb; ContextMenuHandlers reuses it with Command holding the handler's
	''' server path.
	''' </summary>
	Public NotInheritable Class ShellVerb
		Public VerbName As String
		Public Label As String
		Public Command As String

		Public Sub New(ByVal sVerbName As String, ByVal sLabel As String, ByVal sCommand As String)
			VerbName = sVerbName
			Me.Label = sLabel
			Me.Command = sCommand
		End Sub

		''' <summary>
		''' The label is MUIverb if it resolves to a non-empty string, else the verb key's default
		''' value, else the verb name itself; Command is the default value of the verb's command
		''' subkey.
		''' </summary>
		Public Shared Function FromKey(ByVal hkShellKey As Microsoft.Win32.RegistryKey, ByVal sVerb As String) As ShellVerb
			Dim sCommand As String
			Dim sVerbName As String = RegistryRedirector.ResolveIndirectString(CStr(RegistryRedirector.ReadSubKeyValue(hkShellKey, sVerb, "MUIverb", "")), True, True)
			If sVerbName.Length = 0 Then
				sVerbName = RegistryRedirector.ResolveIndirectString(CStr(RegistryRedirector.ReadSubKeyValue(hkShellKey, sVerb, "", "")), True, True)
			End If
			If sVerbName.Length = 0 Then
				sVerbName = sVerb
			End If
			sCommand = CStr(RegistryRedirector.ReadSubKeyValue(hkShellKey, sVerb & "\command", "", ""))
			Return New ShellVerb(sVerb, sVerbName, sCommand)
		End Function
	End Class

	Public Enum NamespaceState As Integer
		None = 0
		UserOnly = 1
		MachineOnly = 2
		Both = 3
	End Enum

	''' <summary>
	''' Count is not a folder but the end of the valid range, which members check against before
	''' using a value.
	''' </summary>
	Public Enum SpecialFolder As Integer
		Desktop = 0
		MyComputer = 1
		NetworkNeighborhood = 2
		ControlPanel = 3
		Count = 4
	End Enum
End Class
End Namespace
