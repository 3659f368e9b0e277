Imports Microsoft.Win32

Namespace App
	''' <summary>
	''' The names that the root folder's files give RegistryRedirector (they call it RegistryHelper2,
	''' see the project's Import): the same paths and the same reads and writes.
	''' </summary>
	Partial Friend NotInheritable Class RegistryRedirector
		''' <summary>
		''' How WriteConditionalValue treats a value that would be written as the default.
		''' </summary>
		Public Enum RegistryHiveKind
			Normal = DefaultValueAction.None
			WriteBoth = DefaultValueAction.None
			Binary = DefaultValueAction.None
			Auto = DefaultValueAction.None
			a = DefaultValueAction.None
			b = DefaultValueAction.DeleteWhenFalse
			DWord = DefaultValueAction.DeleteWhenFalse
			DeleteWhenOff = DefaultValueAction.DeleteWhenFalse
			KeepOldSettings = DefaultValueAction.DeleteWhenFalse
			SetKeysAsUserSpec = DefaultValueAction.DeleteWhenTrue
		End Enum

#Region "Paths"
		Public Shared ReadOnly Property PoliciesExplorerKey As String
			Get
				Return PolicyExplorerKey
			End Get
		End Property
		Public Shared ReadOnly Property bml As String
			Get
				Return PolicyExplorerKey
			End Get
		End Property
		Public Shared ReadOnly Property ntfskey As String
			Get
				Return PolicyExplorerKey
			End Get
		End Property
		Public Shared ReadOnly Property CurrentControlSetKey As String
			Get
				Return CurrentControlSetRoot
			End Get
		End Property
		Public Shared ReadOnly Property controlsetkey As String
			Get
				Return CurrentControlSetRoot
			End Get
		End Property
		Public Shared ReadOnly Property bmi As String
			Get
				Return CurrentControlSetRoot
			End Get
		End Property
		Public Shared ReadOnly Property CurrentUserKey As String
			Get
				Return CurrentUserRoot
			End Get
		End Property
		Public Shared ReadOnly Property bme As String
			Get
				Return CurrentUserRoot
			End Get
		End Property
		Public Shared ReadOnly Property LocalMachineSoftwareKey As String
			Get
				Return LocalMachineSoftware
			End Get
		End Property
		Public Shared ReadOnly Property softwarekey As String
			Get
				Return LocalMachineSoftware
			End Get
		End Property
		Public Shared ReadOnly Property bmf As String
			Get
				Return LocalMachineSoftware
			End Get
		End Property
		Public Shared ReadOnly Property logonkey As String
			Get
				Return WinlogonKey
			End Get
		End Property
		Public Shared ReadOnly Property an As String
			Get
				Return WinlogonKey
			End Get
		End Property
		Public Shared ReadOnly Property HideDesktopIconsKey As String
			Get
				Return NonEnumPolicyKey
			End Get
		End Property
		Public Shared ReadOnly Property bmj As String
			Get
				Return PoliciesKey
			End Get
		End Property
		Public Shared ReadOnly Property bmm As String
			Get
				Return PolicyActiveDesktopKey
			End Get
		End Property
		Public Shared ReadOnly Property bmn As String
			Get
				Return PolicySystemKey
			End Get
		End Property
		Public Shared ReadOnly Property p As String
			Get
				Return ExplorerKey
			End Get
		End Property
		Public Shared ReadOnly Property q As String
			Get
				Return AdvancedExplorerKey
			End Get
		End Property
		Public Shared ReadOnly Property r As String
			Get
				Return Comdlg32PolicyKey
			End Get
		End Property
		Public Shared ReadOnly Property s As String
			Get
				Return UninstallPolicyKey
			End Get
		End Property
		''' <summary>
		''' Where the default Aero colour is kept (not a policy, so it does not follow the scope).
		''' </summary>
		Public Shared ReadOnly Property DwmKey As String
			Get
				Return LocalMachineSoftware & "Microsoft\Windows\DWM"
			End Get
		End Property
		Public Shared ReadOnly Property sysrootdir As String
			Get
				Return SystemDirectoryPath
			End Get
		End Property
		Public Shared ReadOnly Property livingonpe As Boolean
			Get
				Return SkipBackup
			End Get
		End Property
#End Region

#Region "Reads"
		Public Shared Function a(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Object) As Object
			Return ReadValueFromPath(fullKeyPath, name, value_if_missing)
		End Function
		Public Shared Function GetRegValue(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Object) As Object
			Return ReadValueFromPath(fullKeyPath, name, value_if_missing)
		End Function
		Public Shared Function SmartGetvalue(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Object) As Object
			Return ReadValueFromPath(fullKeyPath, name, value_if_missing)
		End Function
		Public Shared Function ReadValue(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Object) As Object
			Return ReadValueFromPath(fullKeyPath, name, value_if_missing)
		End Function
		Public Shared Function ReadKey(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Object) As Object
			Return ReadValueFromPath(fullKeyPath, name, value_if_missing)
		End Function
		Public Shared Function a(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Integer, ByVal minValue As Integer, ByVal maxValue As Integer, ByVal replace As Boolean) As Integer
			Return ReadIntClamped(fullKeyPath, name, value_if_missing, minValue, maxValue, replace)
		End Function
		Public Shared Function GetRegValue(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Integer, ByVal minValue As Integer, ByVal maxValue As Integer, ByVal replace As Boolean) As Integer
			Return ReadIntClamped(fullKeyPath, name, value_if_missing, minValue, maxValue, replace)
		End Function
		Public Shared Function SmartGetvalue(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Integer, ByVal minValue As Integer, ByVal maxValue As Integer, ByVal replace As Boolean) As Integer
			Return ReadIntClamped(fullKeyPath, name, value_if_missing, minValue, maxValue, replace)
		End Function
		Public Shared Function a(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Integer, ByVal minValue As Integer, ByVal maxValue As Integer, ByVal value_if_outrange As Integer) As Integer
			Return ReadIntInRange(fullKeyPath, name, value_if_missing, minValue, maxValue, value_if_outrange)
		End Function
		Public Shared Function ReadValue(ByVal fullKeyPath As String, ByVal name As String, ByVal value_if_missing As Integer, ByVal minValue As Integer, ByVal maxValue As Integer, ByVal value_if_outrange As Integer) As Integer
			Return ReadIntInRange(fullKeyPath, name, value_if_missing, minValue, maxValue, value_if_outrange)
		End Function
		''' <summary>
		''' A text of the registry, an indirect "@file,-id" one read from its module.
		''' </summary>
		Public Shared Function InvertedNormalizor(ByVal value As String, ByVal muicache As Boolean, ByVal savecache As Boolean) As String
			Return ResolveIndirectString(value, muicache, savecache)
		End Function
		Public Shared Function NormalizeData(ByVal value As String) As String
			Return ExpandPathVariables(value)
		End Function
#End Region

#Region "Writes"
		Public Shared Sub a(ByVal compareAccess As Boolean, ByVal fullKeyPath As String, ByVal ValueName As String, ByVal value As Object, ByVal compare_disabled_value As Object, ByVal kind As RegistryHiveKind)
			WriteConditionalValue(compareAccess, fullKeyPath, ValueName, value, compare_disabled_value, CType(kind, DefaultValueAction))
		End Sub
		Public Shared Sub SetRegValue(ByVal compareAccess As Boolean, ByVal fullKeyPath As String, ByVal ValueName As String, ByVal value As Object, ByVal compare_disabled_value As Object, ByVal kind As RegistryHiveKind)
			WriteConditionalValue(compareAccess, fullKeyPath, ValueName, value, compare_disabled_value, CType(kind, DefaultValueAction))
		End Sub
		Public Shared Sub SmartSetvalue(ByVal compareAccess As Boolean, ByVal fullKeyPath As String, ByVal ValueName As String, ByVal value As Object, ByVal compare_disabled_value As Object, ByVal kind As RegistryHiveKind)
			WriteConditionalValue(compareAccess, fullKeyPath, ValueName, value, compare_disabled_value, CType(kind, DefaultValueAction))
		End Sub
		Public Shared Sub WriteDwordValue(ByVal compareAccess As Boolean, ByVal fullKeyPath As String, ByVal ValueName As String, ByVal value As Object, ByVal compare_disabled_value As Object, ByVal kind As RegistryHiveKind)
			WriteConditionalValue(compareAccess, fullKeyPath, ValueName, value, compare_disabled_value, CType(kind, DefaultValueAction))
		End Sub
		Public Shared Sub WriteCheckedValue(ByVal compareAccess As Boolean, ByVal fullKeyPath As String, ByVal ValueName As String, ByVal value As Object, ByVal compare_disabled_value As Object, ByVal kind As RegistryHiveKind)
			WriteConditionalValue(compareAccess, fullKeyPath, ValueName, value, compare_disabled_value, CType(kind, DefaultValueAction))
		End Sub
		Public Shared Sub WriteDwordValue(ByVal compareAccess As Boolean, ByVal fullKeyPath As String, ByVal ValueName As String, ByVal value As Object, ByVal eqaccess As Boolean)
			WriteValueIfFlagDiffers(compareAccess, fullKeyPath, ValueName, value, eqaccess)
		End Sub
		Public Shared Sub a(ByVal fullKeyPath As String, ByVal valueName As String, ByVal value As Object, ByVal eqaccess As Boolean, ByVal compare_value As Object)
			WriteValueUnlessDefault(fullKeyPath, valueName, value, eqaccess, compare_value)
		End Sub
		Public Shared Sub SetRegValue(ByVal fullKeyPath As String, ByVal valueName As String, ByVal value As Object, ByVal eqaccess As Boolean, ByVal compare_value As Object)
			WriteValueUnlessDefault(fullKeyPath, valueName, value, eqaccess, compare_value)
		End Sub
		Public Shared Sub SmartSetvalue(ByVal fullKeyPath As String, ByVal valueName As String, ByVal value As Object, ByVal eqaccess As Boolean, ByVal compare_value As Object)
			WriteValueUnlessDefault(fullKeyPath, valueName, value, eqaccess, compare_value)
		End Sub
		Public Shared Sub WriteValue(ByVal fullKeyPath As String, ByVal valueName As String, ByVal value As Object, ByVal eqaccess As Boolean, ByVal compare_value As Object)
			WriteValueUnlessDefault(fullKeyPath, valueName, value, eqaccess, compare_value)
		End Sub
		Public Shared Sub WriteKey(ByVal fullKeyPath As String, ByVal valueName As String, ByVal value As Object, ByVal eqaccess As Boolean, ByVal compare_value As Object)
			WriteValueUnlessDefault(fullKeyPath, valueName, value, eqaccess, compare_value)
		End Sub
		Public Shared Sub a(ByVal fullKeyPath As String, ByVal valueName As String, ByVal value As Object, ByVal compare_value As Object)
			WriteValueUnlessEqual(fullKeyPath, valueName, value, compare_value)
		End Sub
		Public Shared Sub SmartSetvalue(ByVal fullKeyPath As String, ByVal valueName As String, ByVal value As Object, ByVal compare_value As Object)
			WriteValueUnlessEqual(fullKeyPath, valueName, value, compare_value)
		End Sub
		Public Shared Sub a(ByVal fullKeyPath As String, ByVal valueName As String, ByVal value As Object, ByVal valueKind As RegistryValueKind)
			WriteValueToPath(fullKeyPath, valueName, value, valueKind)
		End Sub
		Public Shared Sub SetRegValue(ByVal fullKeyPath As String, ByVal valueName As String, ByVal value As Object, ByVal valueKind As RegistryValueKind)
			WriteValueToPath(fullKeyPath, valueName, value, valueKind)
		End Sub
		Public Shared Sub WriteValue(ByVal fullKeyPath As String, ByVal valueName As String, ByVal value As Object, ByVal valueKind As RegistryValueKind)
			WriteValueToPath(fullKeyPath, valueName, value, valueKind)
		End Sub
		Public Shared Sub a(ByVal extension As String, ByVal withSystem As Boolean)
			AddShellVerbs(extension, withSystem)
		End Sub
		Public Shared Sub Rename(ByVal fullKeyPath As String, ByVal oldName As String, ByVal newName As String)
			Global.Shell.RegistryHelper.RenameValue(fullKeyPath, oldName, newName)
		End Sub
		Public Shared Function CreateKey(ByVal fullKeyPath As String, ByVal [event] As Boolean) As RegistryKey
			Return OpenKeyTracked(fullKeyPath, [event])
		End Function
#End Region

#Region "Deletes"
		Public Shared Sub b(ByVal fullKeyPath As String, ByVal ValueName As String)
			DeleteValue(fullKeyPath, ValueName)
		End Sub
		Public Shared Sub SmartDeleteValue(ByVal fullKeyPath As String, ByVal ValueName As String)
			DeleteValue(fullKeyPath, ValueName)
		End Sub
		Public Shared Sub a(ByVal fullKeyPath As String)
			DeleteKeyByPath(fullKeyPath)
		End Sub
		Public Shared Sub DeleteKey(ByVal fullKeyPath As String)
			DeleteKeyByPath(fullKeyPath)
		End Sub
		Public Shared Sub RemoveKey(ByVal fullKeyPath As String)
			DeleteKeyByPath(fullKeyPath)
		End Sub
#End Region
	End Class
End Namespace
