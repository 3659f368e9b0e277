' Describes the ShellNew entry of a file type: the registry subkey whose value of one of four
' kinds defines what a new file of that type starts from. Construction runs GetValueName, which
' finds the subkey and its kind, then SetValue, which caches the value name and its data as text,
' with binary data shown as comma-separated hex. Writers first clear all four kind values, then
' write one. SetSecondaryKey renames between ShellNew and ShellNew- and calls Reload to repeat
' both steps.
Imports c
Imports c.d.a

Namespace App
Friend NotInheritable Class ShellNewEntry
	''' <summary>
	''' Holds the key GetValueName opened last; it is Nothing when none of the tried paths opened.
	''' </summary>
	Public ShellNewKey As Microsoft.Win32.RegistryKey
	Private bCanWriteParentKey As Boolean

	Private sType As String
	''' <summary>
	''' Class key name for the type; it equals sType when there is none, which disables the
	''' class-key paths in GetValueName.
	''' </summary>
	Private sTypeSecondary As String
	Private sValueName As String = ""
	Private sValue As String = ""

	''' <summary>
	''' Meaningful only while enTypeSecondary is not None.
	''' </summary>
	Private enType As NewDataKind
	Private enTypeSecondary As ShellNewLocation

	''' <param name="sFileType">Enter the file extension to get the information for in the BASIC form: ".bas"</param>
	''' <param name="sRootKey">Enter the class key for the .bas file type. This will be something like "VBFile".</param>
	Public Sub New(ByVal sFileType As String, ByVal sRootKey As String)
		sType = sFileType
		sTypeSecondary = sRootKey
		GetValueName()
		SetValue()
	End Sub

	''' <param name="sType">Enter the file extension to get the information for in the BASIC form: ".bas"</param>
	Public Sub New(ByVal sType As String)
		Me.sType = sType
		sTypeSecondary = CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware & "Classes\" & sType, "", ""))
		If sTypeSecondary.Length = 0 Then sTypeSecondary = sType
		GetValueName()
		SetValue()
	End Sub

	''' <summary>
	''' Tries type\class\ShellNew, type\ShellNew, type\class\ShellNew- and type\ShellNew- in that
	''' order, using the class paths only when the class name differs from the type ignoring case.
	''' The first key that opens ends the search; if CheckValueNames rejects it, the location stays
	''' None.
	''' </summary>
	Private Sub GetValueName()
		If String.Compare(sTypeSecondary, sType, True) <> 0 Then
			ShellNewKey = Global.Shell.RegistryHelper.TryOpenKey(RegistryRedirector.LocalMachineSoftware & "Classes\" & sType & "\" & sTypeSecondary & "\ShellNew", bCanWriteParentKey)
			If ShellNewKey IsNot Nothing Then
				If Not CheckValueNames() Then Exit Sub
				enTypeSecondary = ShellNewLocation.Primary
				Exit Sub
			End If
		End If

		ShellNewKey = Global.Shell.RegistryHelper.TryOpenKey(RegistryRedirector.LocalMachineSoftware & "Classes\" & sType & "\ShellNew", bCanWriteParentKey)
		If ShellNewKey IsNot Nothing Then
			If CheckValueNames() Then enTypeSecondary = ShellNewLocation.Primary
			Exit Sub
		End If

		If String.Compare(sTypeSecondary, sType, True) <> 0 Then
			ShellNewKey = Global.Shell.RegistryHelper.TryOpenKey(RegistryRedirector.LocalMachineSoftware & "Classes\" & sType & "\" & sTypeSecondary & "\ShellNew-", bCanWriteParentKey)
			If ShellNewKey IsNot Nothing Then
				If Not CheckValueNames() Then Exit Sub
				enTypeSecondary = ShellNewLocation.Secondary
				Exit Sub
			End If
		End If

		ShellNewKey = Global.Shell.RegistryHelper.TryOpenKey(RegistryRedirector.LocalMachineSoftware & "Classes\" & sType & "\ShellNew-", bCanWriteParentKey)
		If ShellNewKey IsNot Nothing Then
			If CheckValueNames() Then enTypeSecondary = ShellNewLocation.Secondary
			Exit Sub
		End If
	End Sub

	''' <summary>
	''' Tests the value names FileName, Command, Data and NullFile in that order and takes the first
	''' one the RegistryKeyChecker call accepts; it returns False when none is accepted.
	''' </summary>
	Private Function CheckValueNames() As Boolean
		If Global.Shell.d.a.RegistryKeyChecker.amb(ShellNewKey, "FileName", False) Then
			enType = NewDataKind.FileName
			Return True
		ElseIf Global.Shell.d.a.RegistryKeyChecker.amb(ShellNewKey, "Command", False) Then
			enType = NewDataKind.Command
			Return True
		ElseIf Global.Shell.d.a.RegistryKeyChecker.amb(ShellNewKey, "Data", False) Then
			enType = NewDataKind.Data
			Return True
		ElseIf Global.Shell.d.a.RegistryKeyChecker.amb(ShellNewKey, "NullFile", False) Then
			enType = NewDataKind.NullFile
			Return True
		Else
			Return False
		End If
	End Function

	''' <summary>
	''' Caches the name and data text for the kind found, with no data for NullFile. Data is cut to
	''' its first 1024 bytes before conversion, so a 2000-byte value shows as 1024 hex pairs.
	''' </summary>
	Private Sub SetValue()
		If enTypeSecondary = ShellNewLocation.None Then Exit Sub
		Select Case enType
			Case NewDataKind.NullFile
				sValueName = "NullFile"
				sValue = ""
			Case NewDataKind.FileName
				sValueName = "FileName"
				sValue = CStr(RegistryRedirector.ReadValue(ShellNewKey, sValueName, ""))
			Case NewDataKind.Data
				sValueName = "Data"
				Dim Temp() As Byte = CType(RegistryRedirector.ReadValue(ShellNewKey, sValueName, New Byte() {}), Byte())
				If Temp IsNot Nothing Then
					If Temp.Length > 1024 Then Array.Resize(Of Byte)(Temp, 1024)
					sValue = ByteArrayToHex(Temp)
				End If
			Case NewDataKind.Command
				sValueName = "Command"
				sValue = CStr(RegistryRedirector.ReadValue(ShellNewKey, sValueName, ""))
		End Select
	End Sub

	''' <summary>
	''' Writes each byte as two lower-case hex digits followed by a comma and drops the final comma;
	''' for example, {10, 255} gives "0a,ff".
	''' </summary>
	Private Shared Function ByteArrayToHex(ByVal DataBytes() As Byte) As String
		If DataBytes.Length = 0 Then Return ""

		Dim sbTemp As New System.Text.StringBuilder
		For Each DataByte As Byte In DataBytes
			sbTemp.Append(DataByte.ToString("x").PadLeft(2, "0"c) & ",")
		Next

		sbTemp.Remove(sbTemp.Length - 1, 1)

		Return sbTemp.ToString
	End Function

	''' <summary>
	''' Parses each comma-separated part as base 16. Any unparsable part, or a value above 255,
	''' makes the whole result an empty array.
	''' </summary>
	Private Shared Function HexStringToByteArray(ByVal sHexString As String) As Byte()
		Try
			Dim sParts As String() = sHexString.Split(","c)
			If sParts.Length = 0 Then Return New Byte() {}

			Dim DataBytes(sParts.Length - 1) As Byte
			For index As Integer = 0 To sParts.Length - 1
				DataBytes(index) = CByte(Convert.ToInt32(sParts(index), 16))
			Next

			Return DataBytes
		Catch
			Return New Byte() {}
		End Try
	End Function

	Public ReadOnly Property Type() As NewDataKind
		Get
			Return enType
		End Get
	End Property

	Public ReadOnly Property TypeSecondary() As ShellNewLocation
		Get
			Return enTypeSecondary
		End Get
	End Property

	Public ReadOnly Property ValueName() As String
		Get
			Return sValueName
		End Get
	End Property

	Public ReadOnly Property ValueData() As String
		Get
			Return sValue
		End Get
	End Property

	Public Sub DeleteKey()
		Global.Shell.d.a.RegistryKeyChecker.amb(ShellNewKey)
	End Sub

	''' <summary>
	''' Clears the four kind values, then writes the requested one; Data text goes through
	''' HexStringToByteArray. The cached fields are not refreshed until Reload.
	''' </summary>
	Public Sub WriteValue(ByVal Value As NewDataKind, ByVal sData As String)
		Dim byData As Byte()
		RegistryRedirector.DeleteValues(ShellNewKey.Name, New String() {"NullFile", "Data", "Command", "FileName"})
		Select Case Value
			Case NewDataKind.NullFile
				RegistryRedirector.WriteValueAutoKind(ShellNewKey, "NullFile", "")
			Case NewDataKind.FileName
				RegistryRedirector.WriteValueAutoKind(ShellNewKey, "FileName", sData)
			Case NewDataKind.Command
				RegistryRedirector.WriteValueAutoKind(ShellNewKey, "Command", sData)
			Case NewDataKind.Data
				byData = HexStringToByteArray(sData)
				RegistryRedirector.WriteValueAutoKind(ShellNewKey, "Data", byData)
		End Select
	End Sub

	''' <summary>
	''' Like WriteValue, but when no key was found it first opens type\ShellNew through
	''' OpenKeyTracked; an existing key is written only if TryOpenKey reported it writable.
	''' </summary>
	Public Sub WriteValueCreating(ByVal Value As NewDataKind, ByVal sData As String)
		If ShellNewKey Is Nothing Then
			ShellNewKey = RegistryRedirector.OpenKeyTracked(RegistryRedirector.LocalMachineSoftware & "Classes\" & sType & "\ShellNew", False)
		Else
			If Not bCanWriteParentKey Then Exit Sub
		End If

		Dim byData As Byte()
		RegistryRedirector.DeleteValues(ShellNewKey.Name, New String() {"NullFile", "Data", "Command", "FileName"})
		Select Case Value
			Case NewDataKind.NullFile
				RegistryRedirector.WriteValueAutoKind(ShellNewKey, "NullFile", "")
			Case NewDataKind.FileName
				RegistryRedirector.WriteValueAutoKind(ShellNewKey, "FileName", sData)
			Case NewDataKind.Command
				RegistryRedirector.WriteValueAutoKind(ShellNewKey, "Command", sData)
			Case NewDataKind.Data
				byData = HexStringToByteArray(sData)
				RegistryRedirector.WriteValueAutoKind(ShellNewKey, "Data", byData)
		End Select
	End Sub

	'True to set to ShellNew- instead of ShellNew
	Public Sub SetSecondaryKey(ByVal bItem As Boolean)
		' MoveKey gets the new last segment of the name; Reload then searches again so the cached
		' location and data match the renamed key.
		If bItem Then
			RegistryRedirector.MoveKey(ShellNewKey.Name, "ShellNew-")
		Else
			RegistryRedirector.MoveKey(ShellNewKey.Name, "ShellNew")
		End If
		Reload()
	End Sub

	''' <summary>
	''' Closes the old handle and clears the cached state before searching, so a failed search
	''' leaves the location None and the texts empty.
	''' </summary>
	Public Sub Reload()
		If ShellNewKey IsNot Nothing Then ShellNewKey.Close()
		enTypeSecondary = ShellNewLocation.None
		sValueName = ""
		sValue = ""
		GetValueName()
		SetValue()
	End Sub

	Public Enum NewDataKind As Integer
		FileName = 0
		Command = 1
		Data = 2
		NullFile = 3
	End Enum

	''' <summary>
	''' Primary means the entry was found under ShellNew and Secondary under ShellNew-; None means
	''' no key was found or the key held no accepted value.
	''' </summary>
	Public Enum ShellNewLocation As Integer
		None = 0
		Primary = 1
		Secondary = 2
	End Enum
End Class
End Namespace
