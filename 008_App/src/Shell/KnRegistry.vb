' Reads, writes and reorganizes the Windows registry using text paths of the form hive\subkey.
' Each path is split at its first backslash by SplitHive, and ParseHive maps the hive part to a
' RegistryHive. That hive is then either mapped to a .NET root key by GetHiveRootKey or cast to a
' predefined native handle by GetHiveHandle. Value reading converts stored data to the requested
' type, and QueryBinaryValue and SetRawValue turn values into raw bytes and back, which lets
' CopyValueOverwrite copy any kind of value. LoadedHive lists the hives named under HiveList and
' saves or replaces them through RegistryHelper, and RegistryKeyHandle closes native key handles.
' The ntdll library and its two entry points are looked up lazily and cached in shared fields.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.Win32.SafeHandles
Imports Shell.a
Imports Shell.a.a
Imports Shell.a.b
Imports Shell.d.a

Namespace Shell
''' <summary>
''' The methods that go through ParseHive accept only full hive names such as HKEY_CURRENT_USER.
''' Short forms such as HKCU are expanded only by ExpandHiveName, so OpenKey and KeyExists find no
''' root for them and return Nothing or False.
''' </summary>
Public NotInheritable Class RegistryHelper
    ''' <summary>
    ''' The class has only shared members; the private constructor keeps it from being instantiated.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Returns the hive's root key, not the key at the end of the path, and leaves the rest in
    ''' subKeyName for the caller to open. For example, "HKEY_LOCAL_MACHINE\SOFTWARE\X" gives
    ''' Registry.LocalMachine with subKeyName "SOFTWARE\X".
    ''' </summary>
    Public Shared Function OpenKeyFromPath(ByVal fullName As String, ByRef subKeyName As String) As Microsoft.Win32.RegistryKey
        Dim hiveName As String = SplitHive(fullName, subKeyName)
        Return GetHiveRootKey(ParseHive(hiveName))
    End Function

    ''' <param name="fullName">Fullname</param>
    ''' <param name="subKeyName">[OUT]Subkey name</param>
    ''' <returns>Registry key root</returns>
    Public Shared Function SplitHive(ByVal fullName As String, ByRef subKeyName As String) As String
        ' The split is at the first backslash. "HKEY_USERS\.DEFAULT\Software" returns "HKEY_USERS"
        ' with subKeyName ".DEFAULT\Software". With no backslash, the whole text is the hive and
        ' subKeyName is Nothing, which OpenKeyWithAccess takes to mean the root itself.
        Dim tmp = fullName.IndexOf("\")
        If tmp < 0 Then
            subKeyName = Nothing
            Return fullName
        Else
            subKeyName = fullName.Substring(tmp + 1)
            Return fullName.Remove(tmp)
        End If
    End Function
    Public Shared Function ExpandHiveName(ByVal keyName As String) As String
        ' SplitHive overwrites tmp, so a bare hive name leaves it Nothing. That is why the
        ' IsNullOrEmpty test below returns just the expanded hive with no trailing backslash.
        Dim tmp = String.Empty, tmp2 As String : tmp2 = SplitHive(keyName, tmp)
        ' The comparison ignores case, and any other hive text passes through unchanged. For
        ' example, "hkcu\Software\Test" becomes "HKEY_CURRENT_USER\Software\Test", while
        ' "HKEY_USERS\X" stays as it is.
        Select Case tmp2.ToUpper()
            Case "HKCU" : tmp2 = "HKEY_CURRENT_USER"
            Case "HKLM" : tmp2 = "HKEY_LOCAL_MACHINE"
            Case "HKCR" : tmp2 = "HKEY_CLASSES_ROOT"
            Case "HKU" : tmp2 = "HKEY_USERS"
            Case "HKCC" : tmp2 = "HKEY_CURRENT_CONFIG"
        End Select
        If String.IsNullOrEmpty(tmp) Then Return tmp2 Else Return tmp2 & "\" & tmp
    End Function

    ''' <summary>
    ''' Opens the registry editor at the key (short hive names such as HKCU are expanded): the
    ''' editor starts at the key its LastKey value names. A value name is then typed into the
    ''' editor's value list, which selects that value.
    ''' </summary>
    Public Shared Sub JumpRegedit(ByVal keyName As String, Optional ByVal valueName As String = "")
        ' The prefix is chosen by comparing AppPaths.Version with LogLevel.Error. The key is
        ' trimmed of spaces and then of outer backslashes, so "HKLM\SOFTWARE\" is written as
        ' "Computer\HKEY_LOCAL_MACHINE\SOFTWARE" on the second branch.
        Dim root As String = If(AppPaths.Version < LogLevel.Error, "My Computer\", "Computer\")
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Applets\Regedit", "LastKey", root & ExpandHiveName(keyName.Trim().Trim("\"c)))
        Dim editor As Process = Process.Start("regedit.exe")
        ' With no value name, the editor is started and the method returns at once without waiting
        ' for it.
        If String.IsNullOrEmpty(valueName) Then Return
        ' SendKeys goes to whichever window is active, so the method waits until the new editor is
        ' idle and accepting input before the keys are sent. Without the wait, the TAB and the
        ' name could arrive before the editor's window is ready.
        editor.WaitForInputIdle()
        SendKeys.SendWait("{TAB}" & valueName)
    End Sub
    ''' <summary>
    ''' RegistryHive members carry the numeric values of the predefined native root handles, so the
    ''' cast yields a handle that native calls accept without opening anything. An unrecognized hive
    ''' name gives 0.
    ''' </summary>
    Public Shared Function GetHiveHandle(ByVal fullName As String, ByRef subKeyName As String) As IntPtr
        Return CType(ParseHive(SplitHive(fullName, subKeyName)), IntPtr)
    End Function

    ''' <summary>
    ''' Only the five full hive names are recognized, ignoring case. Any other text reaches End
    ''' Function and returns the default RegistryHive value 0, which matches no member, so
    ''' GetHiveRootKey then returns Nothing.
    ''' </summary>
    Public Shared Function ParseHive(ByVal hiveName As String) As Microsoft.Win32.RegistryHive
        Select Case hiveName.ToUpper()
            Case "HKEY_CLASSES_ROOT" : Return Microsoft.Win32.RegistryHive.ClassesRoot
            Case "HKEY_CURRENT_USER" : Return Microsoft.Win32.RegistryHive.CurrentUser
            Case "HKEY_LOCAL_MACHINE" : Return Microsoft.Win32.RegistryHive.LocalMachine
            Case "HKEY_USERS" : Return Microsoft.Win32.RegistryHive.Users
            Case "HKEY_CURRENT_CONFIG" : Return Microsoft.Win32.RegistryHive.CurrentConfig
        End Select
    End Function
    Public Shared Function GetRootKey(ByVal hiveName As String) As Microsoft.Win32.RegistryKey
        Return GetHiveRootKey(ParseHive(hiveName))
    End Function
    ''' <summary>
    ''' PerformanceData and DynData can be reached only by passing the enum directly, since
    ''' ParseHive never produces them. Any other value, including the 0 from an unknown name, gives
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetHiveRootKey(ByVal hive As Microsoft.Win32.RegistryHive) As Microsoft.Win32.RegistryKey
        Select Case hive
            Case Microsoft.Win32.RegistryHive.ClassesRoot : Return Microsoft.Win32.Registry.ClassesRoot
            Case Microsoft.Win32.RegistryHive.CurrentUser : Return Microsoft.Win32.Registry.CurrentUser
            Case Microsoft.Win32.RegistryHive.LocalMachine : Return Microsoft.Win32.Registry.LocalMachine
            Case Microsoft.Win32.RegistryHive.Users : Return Microsoft.Win32.Registry.Users
            Case Microsoft.Win32.RegistryHive.PerformanceData : Return Microsoft.Win32.Registry.PerformanceData
            Case Microsoft.Win32.RegistryHive.CurrentConfig : Return Microsoft.Win32.Registry.CurrentConfig
            Case Microsoft.Win32.RegistryHive.DynData : Return Microsoft.Win32.Registry.DynData
            Case Else : Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' SaveKey and ReplaceKey use this handle with full control.
    ''' </summary>
    Public Shared Function OpenKeyHandle(ByVal keyName As String) As IntPtr
        Return OpenKeyHandleWithAccess(keyName, RegistryRights.FullControl)
    End Function
    ''' <summary>
    ''' The hive comes from GetHiveHandle, and the opened handle is handed back through result. The
    ''' caller owns that handle and must close it, as RenameSubKeyOverwrite does with RegCloseKey,
    ''' or wrap it in RegistryKeyHandle.
    ''' </summary>
    Public Shared Function OpenKeyHandleWithAccess(ByVal keyName As String, ByVal access As RegistryRights) As IntPtr
        Dim result, hive As IntPtr
        Dim subKeyName As String = Nothing
        hive = GetHiveHandle(keyName, subKeyName)
        NativeRegistry.RegOpenKeyEx(hive, subKeyName, 0, access, result)
        Return result
    End Function

    Public Shared Function CreateKeyHandle(ByVal keyName As String) As IntPtr
        Return CreateKeyHandleWithAccess(keyName, RegistryRights.FullControl)
    End Function
    Public Shared Function CreateKeyHandleWithAccess(ByVal keyName As String, ByVal access As RegistryRights) As IntPtr
        Dim result, hive As IntPtr
        Dim subKeyName As String = Nothing
        hive = GetHiveHandle(keyName, subKeyName)
        ' The zeros fill the reserved, class, options, security and disposition arguments.
        ' RegCreateKeyEx opens the key if it already exists and creates it otherwise.
        NativeRegistry.RegCreateKeyEx(hive, subKeyName, 0, 0, 0, access, 0, result, 0)
        Return result
    End Function

    ''' <summary>
    ''' Opens read-only; use OpenKeyWithAccess with True for a writable key.
    ''' </summary>
    Public Shared Function OpenKey(ByVal keyName As String) As Microsoft.Win32.RegistryKey
        Return OpenKeyWithAccess(keyName, False)
    End Function

    Public Shared Function OpenKeyWithAccess(ByVal keyName As String, ByVal writable As Boolean) As Microsoft.Win32.RegistryKey
        Dim rootKey As Microsoft.Win32.RegistryKey, subKeyName As String = Nothing
        rootKey = OpenKeyFromPath(keyName, subKeyName)
        ' An unknown hive name ends here with Nothing.
        If rootKey Is Nothing Then Return Nothing
        ' A path that is only a hive name returns the root key itself, whatever writable says.
        If subKeyName Is Nothing Then Return rootKey
        ' A missing subkey gives Nothing rather than an exception.
        Return rootKey.OpenSubKey(subKeyName, writable)
    End Function

    ''' <summary>
    ''' A key counts as existing when it opens read-only, so a bare full hive name always exists,
    ''' while a short form like HKCU never does.
    ''' </summary>
    Public Shared Function KeyExists(ByVal keyName As String) As Boolean
        Return Not (OpenKeyWithAccess(keyName, False) Is Nothing)
    End Function

    ''' <summary>
    ''' CreateSubKey creates every missing level of the path and opens an existing key unchanged,
    ''' returning it writable. An unknown hive gives Nothing.
    ''' </summary>
    Public Shared Function CreateKey(ByVal keyName As String) As Microsoft.Win32.RegistryKey
        Dim rootKey As Microsoft.Win32.RegistryKey, subKeyName As String = Nothing
        rootKey = OpenKeyFromPath(keyName, subKeyName)
        If rootKey Is Nothing Then Return Nothing
        Return rootKey.CreateSubKey(subKeyName)
    End Function

    Public Shared Function TryOpenKey(ByVal keyName As String, ByRef isWritable As Boolean) As Microsoft.Win32.RegistryKey
        Return TryOpenOrCreateKey(keyName, isWritable, False)
    End Function

    ''' <summary>
    ''' Opens or creates a subkey.
    ''' </summary>
    ''' <param name="keyName">Key name</param>
    ''' <param name="isWritable">Returns whether the key could be opened for writing.</param>
    ''' <param name="forceCreate">Creates the subkey if it does not exist.</param>
    Public Shared Function TryOpenOrCreateKey(ByVal keyName As String, ByRef isWritable As Boolean, ByVal forceCreate As Boolean) As Microsoft.Win32.RegistryKey
        ' The subkey is first tried for writing, either by creation or by opening. If that throws,
        ' it is opened read-only, and if that also throws, Nothing is returned.
        Dim subKey, rootKey As Microsoft.Win32.RegistryKey
        Dim subKeyName As String = Nothing
        rootKey = OpenKeyFromPath(keyName, subKeyName)
        If rootKey Is Nothing Then
            isWritable = False
            Return Nothing
        End If
        Try
            ' isWritable is set to True before the attempt and cleared only in the Catch, so it
            ' reports whether the writable attempt threw.
            isWritable = True
            If forceCreate Then
                subKey = rootKey.CreateSubKey(subKeyName)
            Else
                ' A missing subkey makes OpenSubKey return Nothing without throwing, so the result
                ' is Nothing while isWritable stays True. Test the returned key before trusting
                ' the flag.
                subKey = rootKey.OpenSubKey(subKeyName, True)
            End If
        Catch
            isWritable = False
            Try
                ' This fallback runs only when the writable attempt threw, for example because
                ' access was denied.
                subKey = rootKey.OpenSubKey(subKeyName)
            Catch
                subKey = Nothing
            End Try
        End Try
        Return subKey
    End Function

    ''' <summary>
    ''' The destination is merged, not replaced. Source values overwrite same-named values there,
    ''' and anything else already in the destination is kept.
    ''' </summary>
    Public Shared Sub CopyKey(ByVal sourceKeyName As String, ByVal destinationKeyName As String)
        ' The source's values and subkeys are copied into the destination, which is created when
        ' missing. A missing source throws ERROR_FILE_NOT_FOUND.
        Dim sourceKey As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(sourceKeyName, False)
        If sourceKey Is Nothing Then Throw New Win32Exception(2)
        CopyKeyTree(sourceKey, CreateKey(destinationKeyName))
    End Sub

    ''' <summary>
    ''' Walks the source tree depth first. Each source subkey is opened read-only, and each
    ''' same-named destination subkey is created or opened before recursing into it.
    ''' </summary>
    Private Shared Sub CopyKeyTree(ByVal source As Microsoft.Win32.RegistryKey, ByVal destination As Microsoft.Win32.RegistryKey)
        ' Values keep their kind, and expandable text is copied unexpanded.
        For Each name As String In source.GetValueNames()
            destination.SetValue(name, source.GetValue(name, Nothing, Microsoft.Win32.RegistryValueOptions.DoNotExpandEnvironmentNames), source.GetValueKind(name))
        Next
        For Each name As String In source.GetSubKeyNames()
            CopyKeyTree(source.OpenSubKey(name), destination.CreateSubKey(name))
        Next
    End Sub

    ''' <summary>
    ''' Copying comes first, so the source is deleted only after its full tree exists at the
    ''' destination.
    ''' </summary>
    Public Shared Sub MoveKey(ByVal sourceKeyName As String, ByVal destinationKeyName As String)
        CopyKey(sourceKeyName, destinationKeyName)
        Try
            DeleteKey(sourceKeyName)
        Catch ex As Exception
            ' If deleting the source fails, the copy is deleted too so the key does not end up in
            ' both places, and the original exception is rethrown.
            DeleteKey(destinationKeyName) : Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saves the key to a file.
    ''' </summary>
    ''' <param name="keyName">Registry Key</param>
    Public Shared Sub SaveKey(ByVal keyName As String, ByVal filePath As String)
        ' The handle is opened with full control. A code of zero means success, and any positive
        ' Win32 code becomes a Win32Exception.
        Dim errorCode = NativeRegistry.RegSaveKey(OpenKeyHandle(keyName), filePath, IntPtr.Zero)
        If errorCode > 0 Then Throw New Win32Exception(errorCode)
    End Sub

    Public Shared Sub ReplaceKey(ByVal keyName As String, ByVal newFile As String, ByVal oldFile As String)
        Dim hk As IntPtr = OpenKeyHandle(keyName)
        ' vbNullString passes a null subkey name, so the opened key itself is the one replaced.
        ' Any nonzero return code tests True and is thrown.
        Dim err = NativeRegistry.RegReplaceKey(hk, vbNullString, newFile, oldFile)
        If err Then Throw New Win32Exception(err)
    End Sub

    Public Shared Sub LoadHive(ByVal hive As Microsoft.Win32.RegistryHive, ByVal subKeyName As String, ByVal file As String)
        ' Both privileges are enabled before the load because loading a hive needs them. The hive
        ' enum is then cast to its predefined handle, and subKeyName names the new key under it.
        ListViewHelper.EnablePrivilege("SeRestorePrivilege")
        ListViewHelper.EnablePrivilege("SeBackupPrivilege")
        NativeRegistry.RegLoadKey(CType(hive, IntPtr), subKeyName, file)
    End Sub

    Public Shared Sub UnloadHive(ByVal hive As Microsoft.Win32.RegistryHive, ByVal subKeyName As String)
        ' The same privileges are enabled before the unload, and subKeyName must name the key the
        ' hive was loaded under.
        ListViewHelper.EnablePrivilege("SeRestorePrivilege")
        ListViewHelper.EnablePrivilege("SeBackupPrivilege")
        NativeRegistry.RegUnLoadKey(CType(hive, IntPtr), subKeyName)
    End Sub

    Public Shared Sub DeleteKey(ByVal keyName As String)
        ' The key is opened writable and passed to RegistryKeyChecker.amb. A key that does not
        ' open is skipped without an error.
        Dim key As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(keyName, True)
        If key IsNot Nothing Then RegistryKeyChecker.amb(key)
    End Sub

    Public Shared Sub RenameKeyPath(ByVal keyName As String, ByVal newName As String)
        RenameKeyPathOverwrite(keyName, newName, False)
    End Sub
    Public Shared Sub RenameKeyPathOverwrite(ByVal keyName As String, ByVal newName As String, ByVal overwrite As Boolean)
        ' Splits at the last backslash. For example, "HKEY_CURRENT_USER\Software\Old" gives parent
        ' "HKEY_CURRENT_USER\Software" and old name "Old". A path with no backslash, or one only
        ' at position 0, throws ArgumentException.
        Dim last As Integer = keyName.LastIndexOf("\")
        If last > 0 Then
            RenameSubKeyOverwrite(keyName.Substring(0, last), keyName.Substring(last + 1), newName, overwrite)
        Else
            Throw New ArgumentException("KeyName must be not root key", keyName)
        End If
    End Sub

    Public Shared Sub RenameSubKey(ByVal parentKeyName As String, ByVal oldName As String, ByVal newName As String)
        RenameSubKeyOverwrite(parentKeyName, oldName, newName, False)
    End Sub
    Public Shared Sub RenameSubKeyOverwrite(ByVal parentKeyName As String, ByVal oldName As String, ByVal newName As String, ByVal overwrite As Boolean)
        ' A key already at the target name is checked first. With overwrite it is deleted before
        ' the rename; without it, the method throws and nothing changes.
        Dim fullname = parentKeyName & "\" & newName
        If KeyExists(fullname) Then
            If overwrite Then
                DeleteKey(fullname)
            Else
                Throw New IOException("A key with same name has existed")
            End If
        End If

        Dim lHandle As IntPtr, status As Integer

        ' The rename method is chosen by comparing AppPaths.Version with LogLevel.Info.
        Select Case AppPaths.Version
            Case Is < LogLevel.Info
                ' On this branch the rename is a copy of the whole tree followed by deleting the
                ' old key, so it costs one write per value and subkey.
                CopyKey(parentKeyName & "\" & oldName, parentKeyName & "\" & newName)
                DeleteKey(parentKeyName & "\" & oldName)
            Case Else
                ' On this branch the key is renamed in place through NtRenameKey, on a handle
                ' opened with read and write rights.
                lHandle = OpenKeyHandleWithAccess(parentKeyName & "\" & oldName, RegistryRights.ReadKey Or RegistryRights.WriteKey)
                If lHandle = IntPtr.Zero Then Throw New IOException("Key has existed")
                status = GetNtRenameKey().Invoke(lHandle, New NativeUnicodeString(newName))
                ' The handle is closed before the status is tested, so it is released whether or
                ' not the rename succeeded.
                NativeRegistry.RegCloseKey(lHandle)
                ' Any nonzero status tests True and raises a Win32Exception built from the last
                ' Win32 error.
                If status Then Throw New Win32Exception
        End Select
    End Sub

    ''' <summary>
    ''' The ntdll wrapper is created on first use and then reused by both entry-point lookups.
    ''' </summary>
    Private Shared ntDll As IconResource
    Private Shared Function GetNtDll() As IconResource
        If ntDll Is Nothing Then ntDll = New IconResource("ntdll.dll")
        Return ntDll
    End Function

    Private Shared ntRenameKeyLoaded As Boolean
    Private Shared ntRenameKey As NtRenameKeyDelegate
    Private Shared Function GetNtRenameKey() As NtRenameKeyDelegate
        ' The loaded flag is set before the lookup, so the lookup runs once even if it yields
        ' Nothing, and later calls return that cached result.
        If Not ntRenameKeyLoaded Then ntRenameKeyLoaded = True : ntRenameKey = GetNtDll().a(Of NtRenameKeyDelegate)("NtRenameKey")
        Return ntRenameKey
    End Function

    Private Shared ntOpenKeyLoaded As Boolean
    Private Shared ntOpenKey As NtOpenKeyDelegate
    Private Shared Function GetNtOpenKey() As NtOpenKeyDelegate
        ' Cached once in the same way as NtRenameKey.
        If Not ntOpenKeyLoaded Then ntOpenKeyLoaded = True : ntOpenKey = GetNtDll().a(Of NtOpenKeyDelegate)("NtOpenKey")
        Return ntOpenKey
    End Function

    Public Shared Function GetParentKeyPath(ByVal key As Microsoft.Win32.RegistryKey) As String
        Return GetParentKeyPathFromString(key.Name)
    End Function
    Public Shared Function GetParentKeyPathFromString(ByVal keyName As String) As String
        ' For an existing key, the method walks backwards over each backslash and returns the
        ' first prefix that also exists. For "HKEY_CURRENT_USER\Software\A", that is
        ' "HKEY_CURRENT_USER\Software". A bare hive name has no backslash and gives Nothing.
        If KeyExists(keyName) Then
            For p As Integer = keyName.Length - 1 To 0 Step -1
                If (keyName.Chars(p) = "\"c) Then
                    Dim parentfullname = keyName.Substring(0, p)
                    If KeyExists(parentfullname) Then Return parentfullname
                End If
            Next
            Return Nothing
        Else
            ' A key that does not exist is cut at its last backslash without checking the
            ' registry. A backslash only at position 0, or none at all, gives Nothing.
            Dim tmp = keyName.LastIndexOf("\"c)
            If tmp > 0 Then Return keyName.Substring(0, tmp)
            Return Nothing
        End If
    End Function
    Public Shared Function GetSubKeyName(ByVal key As Microsoft.Win32.RegistryKey) As String
        Return GetSubKeyNameFromPath(key.Name)
    End Function
    Public Shared Function GetSubKeyNameFromPath(ByVal keyName As String) As String
        ' Returns the text after the rightmost backslash whose prefix exists. For example,
        ' "HKEY_CURRENT_USER\Software\Missing\Deeper" gives "Missing\Deeper" when only
        ' "...\Software" exists. Nothing is returned when no prefix exists.
        For p As Integer = keyName.Length - 1 To 0 Step -1
            If (keyName.Chars(p) = "\"c AndAlso KeyExists(keyName.Substring(0, p))) Then
                Return keyName.Substring(p + 1)
            End If
        Next
        Return Nothing
    End Function
    Public Shared Sub DeleteValues(ByVal keyName As String, ByVal ParamArray valueNames As String())
        Dim reg As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(keyName, True)
        ' The key is opened writable, and the names are passed to RegistryKeyChecker.amb. A key
        ' that does not open is skipped without an error.
        If reg IsNot Nothing Then RegistryKeyChecker.amb(reg, valueNames)
    End Sub

    Public Shared Sub RenameValue(ByVal keyName As String, ByVal oldValueName As String, ByVal newValueName As String)
        RenameValueOverwrite(keyName, oldValueName, newValueName, False)
    End Sub
    Public Shared Sub RenameValueOverwrite(ByVal keyName As String, ByVal oldValueName As String, ByVal newValueName As String, ByVal overwrite As Boolean)
        ' The key is opened writable before the checks. Each ValueExists call then reopens the key
        ' by path, and all checks come before the delete, so a failed check leaves the old value
        ' in place.
        Dim key As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(keyName, True)
        If key Is Nothing Then Throw New IOException("KeyName doesn't exist")
        If Not ValueExists(keyName, oldValueName) Then Throw New IOException("ValueName doesn't exist")
        If Not overwrite AndAlso ValueExists(keyName, newValueName) Then Throw New IOException("NewName has existed")
        ' The data and kind are read before the old value is deleted, so the new value is written
        ' with the same type and data.
        Dim value As Object = key.GetValue(oldValueName, Nothing, Microsoft.Win32.RegistryValueOptions.DoNotExpandEnvironmentNames)
        Dim valueType As Microsoft.Win32.RegistryValueKind = key.GetValueKind(oldValueName)
        key.DeleteValue(oldValueName)
        key.SetValue(newValueName, value, valueType)
    End Sub

    Public Shared Sub CopyValue(ByVal sourceKeyName As String, ByVal destinationKeyName As String, ByVal valueName As String)
        CopyValueOverwrite(sourceKeyName, destinationKeyName, valueName, False)
    End Sub
    ''' <summary>
    ''' Copies through raw bytes, so any kind of value survives. For example, a DWORD 5 becomes the
    ''' bytes 05 00 00 00 and is written back as 5. SetRawValue creates the destination key if it is
    ''' missing.
    ''' </summary>
    Public Shared Sub CopyValueOverwrite(ByVal sourceKeyName As String, ByVal destinationKeyName As String, ByVal valueName As String, ByVal overwrite As Boolean)
        If Not ValueExists(sourceKeyName, valueName) Then Throw New IOException("SourceKeyName doesn't exist")
        If Not overwrite AndAlso ValueExists(destinationKeyName, valueName) Then Throw New IOException("ValueName has existed in DestinationKeyName")
        Dim value As [Byte](), valueType As Microsoft.Win32.RegistryValueKind
        value = QueryBinaryValue(sourceKeyName, valueName, valueType)
        SetRawValue(destinationKeyName, valueName, value, valueType)
    End Sub

    Public Shared Function GetValueAs(Of T)(ByVal keyName As String, ByVal valueName As String) As T
        Return RegistryHelper.GetValueOrDefault(Of T)(keyName, valueName, Nothing)
    End Function
    Public Shared Function GetValueOrDefault(Of T)(ByVal keyName As String, ByVal valueName As String, ByVal defaultValue As T) As T
        ' Registry.GetValue needs a full hive name. Passing Nothing as the default makes a missing
        ' key and a missing value look the same.
        Dim ActiveValue As Object = Microsoft.Win32.Registry.GetValue(keyName, valueName, Nothing)
        ' The stored type must match T exactly. A DWORD arrives as Integer and a QWORD as Long, so
        ' asking for Long on a DWORD gives defaultValue and no conversion is tried.
        If ActiveValue IsNot Nothing AndAlso TypeOf (ActiveValue) Is T Then Return ActiveValue
        Return defaultValue
    End Function
    Public Shared Function GetRawValue(ByVal keyName As String, ByVal valueName As String) As Object
        Return Microsoft.Win32.Registry.GetValue(keyName, valueName, Nothing)
    End Function
    Public Shared Function GetValueIfKind(ByVal keyName As String, ByVal valueName As String, ByVal defaultValue As Object, ByVal requiredKind As Microsoft.Win32.RegistryValueKind) As Object
        Dim key As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(keyName, False)
        ' The value is read only when RegistryKeyChecker.amb accepts the key, the name and
        ' requiredKind; otherwise defaultValue is returned.
        If key IsNot Nothing AndAlso RegistryKeyChecker.amb(key, valueName, requiredKind) Then Return key.GetValue(valueName, defaultValue)
        Return defaultValue
    End Function
    Public Shared Function GetIntInRange(ByVal keyName As String, ByVal valueName As String, ByVal defaultValue As Integer, ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
        Return GetIntInRangeOrDefault(keyName, valueName, defaultValue, minValue, maxValue, defaultValue)
    End Function
    Public Shared Function GetIntInRangeOrDefault(ByVal keyName As String, ByVal valueName As String, ByVal defaultValue As Integer, ByVal minValue As Integer, ByVal maxValue As Integer, ByVal outOfRangeValue As Integer) As Integer
        ' A missing or non-Integer value becomes defaultValue, and that default is range-checked
        ' too. With range 1 to 10, a stored 20 returns outOfRangeValue, and so does a default of
        ' 0.
        Dim num As Integer = GetValueOrDefault(Of Integer)(keyName, valueName, defaultValue)
        If (num < minValue) OrElse (num > maxValue) Then Return outOfRangeValue
        Return num
    End Function
    Public Shared Function GetIntValue(ByVal keyName As String, ByVal valueName As String, ByVal defaultValue As Integer) As Integer
        Dim rawvalue As Object = Microsoft.Win32.Registry.GetValue(keyName, valueName, Nothing)
        If rawvalue Is Nothing Then Return defaultValue
        ' Only an Integer (a DWORD) or text that parses as an integer is accepted. For example,
        ' "42" gives 42, while "4.2" and a QWORD give defaultValue.
        If TypeOf (rawvalue) Is Integer Then Return CType(rawvalue, Integer)
        If TypeOf (rawvalue) Is String Then
            Dim val As Integer
            If Integer.TryParse(CType(rawvalue, String), val) Then Return val
        End If
        Return defaultValue
    End Function
    Public Shared Function GetValueNames(ByVal keyName As String) As String()
        Dim key As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(keyName, False)
        ' A missing key gives an empty array rather than Nothing, so callers can loop over the
        ' result directly.
        If key Is Nothing Then Return New String() {}
        Return key.GetValueNames()
    End Function
    Public Shared Function GetMultiStringValue(ByVal keyName As String, ByVal valueName As String, ByVal defaultValue As String()) As String()
        Dim key As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(keyName, False)
        If key Is Nothing Then Return defaultValue
        Return GetMultiStringValueFromKey(key, valueName, defaultValue)
    End Function
    Public Shared Function GetMultiStringValueFromKey(ByVal key As Microsoft.Win32.RegistryKey, ByVal valueName As String, ByVal defaultValue As String()) As String()
        ' Existence is tested first because GetValueKind throws for a missing value. A value of
        ' any other kind gives defaultValue.
        If key.GetValue(valueName, Nothing) Is Nothing Then Return defaultValue
        If key.GetValueKind(valueName) = Microsoft.Win32.RegistryValueKind.MultiString Then Return key.GetValue(valueName)
        Return defaultValue
    End Function
    Public Shared Function GetSubKeyValue(ByVal parentKey As Microsoft.Win32.RegistryKey, ByVal subKeyName As String, ByVal valueName As String, ByVal defaultValue As Object) As Object
        Dim openedkey As Microsoft.Win32.RegistryKey
        ' The subkey is opened read-only; a missing subkey gives defaultValue.
        openedkey = parentKey.OpenSubKey(subKeyName)
        If openedkey Is Nothing Then Return defaultValue
        Return openedkey.GetValue(valueName, defaultValue)
    End Function

    ''' <summary>
    ''' valueKind is assigned only when the value exists, so on a Nothing result it keeps whatever
    ''' the caller passed in.
    ''' </summary>
    Public Shared Function QueryBinaryValue(ByVal keyName As String, ByVal valueName As String, Optional ByRef valueKind As Microsoft.Win32.RegistryValueKind = Nothing) As [Byte]()
        Dim key As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(keyName, False)
        If key Is Nothing Then Return Nothing
        Dim value As Object = key.GetValue(valueName, Nothing, Microsoft.Win32.RegistryValueOptions.DoNotExpandEnvironmentNames)
        If value Is Nothing Then Return Nothing
        ' The bytes are those the registry stores: text as UTF-16 with its terminating null, a
        ' multi-string as null-separated texts ending in two nulls, numbers little-endian.
        valueKind = key.GetValueKind(valueName)
        Select Case valueKind
            Case Microsoft.Win32.RegistryValueKind.String, Microsoft.Win32.RegistryValueKind.ExpandString
                ' For example, "ab" becomes 6 bytes: 61 00 62 00 00 00.
                Return System.Text.Encoding.Unicode.GetBytes(CStr(value) & vbNullChar)
            Case Microsoft.Win32.RegistryValueKind.MultiString
                Return System.Text.Encoding.Unicode.GetBytes(String.Join(vbNullChar, DirectCast(value, String())) & vbNullChar & vbNullChar)
            Case Microsoft.Win32.RegistryValueKind.DWord : Return BitConverter.GetBytes(CInt(value))
            Case Microsoft.Win32.RegistryValueKind.QWord : Return BitConverter.GetBytes(CLng(value))
            Case Else : Return DirectCast(value, [Byte]())
        End Select
    End Function

    ''' <summary>
    ''' Sets the specified value. If the key doesn’t exist, it’ll be created.
    ''' </summary>
    ''' <param name="keyName">The path to the key.</param>
    ''' <param name="valueName">Name of value to store data in.</param>
    ''' <param name="data">Data to store.</param>
    ''' <param name="valueKind">Type of value.</param>
    Public Shared Sub SetRawValue(ByVal keyName As String, ByVal valueName As String, ByVal data As [Byte](), ByVal valueKind As Microsoft.Win32.RegistryValueKind)
        Dim key As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(keyName, True)
        If key Is Nothing Then key = CreateKey(keyName)
        ' An exception is raised only when neither opening nor creating the key gave a key.
        If key Is Nothing Then Throw New ArgumentException("KeyName doesn't exist and can not be created", keyName)
        ' The bytes are read as the registry stores each kind, the reverse of QueryBinaryValue.
        Dim value As Object
        Select Case valueKind
            Case Microsoft.Win32.RegistryValueKind.String, Microsoft.Win32.RegistryValueKind.ExpandString
                ' Text is cut at the first null, so trailing bytes after the terminator are
                ' dropped. For example, 61 00 62 00 00 00 gives "ab".
                value = System.Text.Encoding.Unicode.GetString(data).Split(ChrW(0))(0)
            Case Microsoft.Win32.RegistryValueKind.MultiString
                ' Trailing nulls are trimmed before splitting, so "a\0b\0\0" gives {"a","b"}, and
                ' data made only of nulls gives an empty array.
                Dim text As String = System.Text.Encoding.Unicode.GetString(data).TrimEnd(ChrW(0))
                value = If(text.Length = 0, New String() {}, text.Split(ChrW(0)))
            ' BitConverter needs at least 4 bytes for a DWORD and 8 for a QWORD, starting at
            ' offset 0.
            Case Microsoft.Win32.RegistryValueKind.DWord : value = BitConverter.ToInt32(data, 0)
            Case Microsoft.Win32.RegistryValueKind.QWord : value = BitConverter.ToInt64(data, 0)
            Case Else : value = data
        End Select
        key.SetValue(valueName, value, valueKind)
    End Sub

    ''' <param name="keyHandle">opened registry key generated by RegOpenKeyEx function</param>
    ''' <param name="valueName">name of value to store data in.</param>
    ''' <param name="data">data to store.</param>
    ''' <param name="valueKind">type of value.</param>
    Public Shared Sub SetRawValueByHandle(ByVal keyHandle As IntPtr, ByVal valueName As String, ByVal data As [Byte](), ByVal valueKind As Microsoft.Win32.RegistryValueKind)
        ' Unlike SetRawValue, the bytes go to the key exactly as given, with no per-kind
        ' conversion, and their full length is the stored size. Any nonzero result tests True and
        ' is thrown.
        If keyHandle = IntPtr.Zero Then Throw New ArgumentException("KeyHandle must be not zero", "KeyHandle")
        Dim result As Integer
        result = NativeRegistry.RegSetValueEx(keyHandle, valueName, 0, valueKind, data, data.Length)
        If result Then Throw New Win32Exception(result)
    End Sub

    Public Shared Sub SetSubKeyValue(ByVal parentKey As Microsoft.Win32.RegistryKey, ByVal subKeyName As String, ByVal valueName As String, ByVal value As Object)
        ' The subkey is created if it is missing, and SetValue infers the value kind from the
        ' runtime type of value.
        parentKey.CreateSubKey(subKeyName).SetValue(valueName, value)
    End Sub

    Public Shared Sub SetValueIf(ByVal condition As Boolean, ByVal keyName As String, ByVal valueName As String, ByVal trueValue As Object, ByVal falseValue As Object)
        ' The key is created when missing, and only the selected value is written.
        CreateKey(keyName).SetValue(valueName, If(condition, trueValue, falseValue))
    End Sub

    Public Shared Function ValueExists(ByVal keyName As String, ByVal valueName As String) As Boolean
        Return ValueExistsChecked(keyName, valueName, False)
    End Function

    Public Shared Function ValueExistsChecked(ByVal keyName As String, ByVal valueName As String, ByVal throwIfKeyMissing As Boolean) As Boolean
        ' The key is opened read-only. When it is missing, throwIfKeyMissing chooses between an
        ' IOException and False; otherwise the answer comes from RegistryKeyChecker.amb.
        Dim key As Microsoft.Win32.RegistryKey = OpenKey(keyName)
        If key Is Nothing Then
            If throwIfKeyMissing Then
                Throw New IOException("KeyName doesn't exist")
            Else : Return False
            End If
        End If
        Return RegistryKeyChecker.amb(key, valueName, False)
    End Function

    Public Shared Function ValueOfKindExists(ByVal keyName As String, ByVal valueName As String, ByVal requiredKind As Microsoft.Win32.RegistryValueKind) As Boolean
        Return ValueOfKindExistsChecked(keyName, valueName, requiredKind, False)
    End Function

    Public Shared Function ValueOfKindExistsChecked(ByVal keyName As String, ByVal valueName As String, ByVal requiredKind As Microsoft.Win32.RegistryValueKind, ByVal throwIfKeyMissing As Boolean) As Boolean
        ' This works like ValueExistsChecked, with requiredKind also passed to
        ' RegistryKeyChecker.amb.
        Dim key As Microsoft.Win32.RegistryKey = OpenKey(keyName)
        If key Is Nothing Then
            If throwIfKeyMissing Then
                Throw New IOException("KeyName doesn't exist")
            Else : Return False
            End If
        End If
        Return RegistryKeyChecker.amb(key, valueName, requiredKind, False)
    End Function

    Public Shared Function GetBoolValue(ByVal keyName As String, ByVal valueName As String, Optional ByVal defaultValue As Boolean = False) As Boolean
        Dim key As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(keyName, False)
        If key Is Nothing Then Return defaultValue
        Dim ActiveValue As Object = key.GetValue(valueName)
        If ActiveValue Is Nothing Then Return defaultValue
        ' Numbers count as True only when greater than zero, so a DWORD holding 0xFFFFFFFF reads
        ' as -1 and gives False. Binary and multi-string values always give False, even though the
        ' default was not used.
        Select Case key.GetValueKind(valueName)
            Case Microsoft.Win32.RegistryValueKind.DWord : Return CType(ActiveValue, Integer) > 0
            ' Text goes through GetValue(Of Boolean). "True" and "1" give True, and "0" gives
            ' False. Text that converts to neither, such as "yes", gives False rather than
            ' defaultValue.
            Case Microsoft.Win32.RegistryValueKind.String, Microsoft.Win32.RegistryValueKind.ExpandString : Return GetValue(Of Boolean)(key, valueName, False)
            Case Microsoft.Win32.RegistryValueKind.QWord : Return CType(ActiveValue, Long) > 0
            Case Else : Return False
        End Select
    End Function

    Public Shared Function IsValueTrue(ByVal keyName As String, ByVal valueName As String) As Boolean
        Return GetBoolValue(keyName, valueName)
    End Function

    Public Shared Function GetFlagValue(ByVal keyName As String, ByVal valueName As String, Optional ByVal onlyOneIsTrue As Boolean = False) As Boolean
        Dim key As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(keyName, False)
        If key Is Nothing Then Return False
        Dim ActiveValue As Object = key.GetValue(valueName, Nothing)
        If ActiveValue Is Nothing Then Return False
        Select Case key.GetValueKind(valueName)
            Case Microsoft.Win32.RegistryValueKind.DWord : Return CType(ActiveValue, Integer) > 0
            Case Microsoft.Win32.RegistryValueKind.String, Microsoft.Win32.RegistryValueKind.ExpandString
                ' With onlyOneIsTrue, only the exact text "1" counts, so " 1" and "2" give False.
                If onlyOneIsTrue Then Return CType(ActiveValue, String) = "1"
                Dim text As String = CType(ActiveValue, String)
                If text.Length = 0 Then Return False
                Dim number As Integer
                ' CInt throws InvalidCastException for text that is not a number, and that is
                ' treated as 0. For example, "3" gives True and "abc" gives False.
                Try : number = CInt(text)
                Catch ex As InvalidCastException : number = 0
                End Try
                Return number > 0
            Case Microsoft.Win32.RegistryValueKind.QWord : Return CType(ActiveValue, Long) > 0
            Case Else : Return False
        End Select
    End Function

    Public Shared Function ReadIntegerFlag(ByVal keyName As String, ByVal valueName As String) As Boolean
        Dim result As Boolean
        Try
            ' Only text values are considered. A DWORD or any other non-string value falls back to
            ' "0", so a DWORD 1 gives False while the text "2" gives True. Text that is not a
            ' number gives False through the Catch.
            result = CInt(GetValueOrDefault(Of String)(keyName, valueName, "0")) > 0
        Catch ex As InvalidCastException
            result = False
        End Try
        Return result
    End Function

    Public Shared Function GetValueKind(ByVal keyName As String, ByVal valueName As String) As Microsoft.Win32.RegistryValueKind
        Dim RegKey As Microsoft.Win32.RegistryKey = OpenKeyWithAccess(keyName, False)
        ' Unlike the reading methods, a missing key throws here instead of giving a default.
        If RegKey Is Nothing Then Throw New IOException("KeyName doesn't exist")
        Return RegKey.GetValueKind(valueName)
    End Function

    Public Shared Function GetValueKindOf(ByVal value As Object) As Microsoft.Win32.RegistryValueKind
        ' Boolean maps to String because it is stored as its text. Any type not listed gives
        ' Unknown.
        Select Case value.GetType
            Case GetType(Integer), GetType(UInteger) : Return Microsoft.Win32.RegistryValueKind.DWord
            Case GetType(Long), GetType(ULong) : Return Microsoft.Win32.RegistryValueKind.QWord
            Case GetType(Byte()) : Return Microsoft.Win32.RegistryValueKind.Binary
            Case GetType(Boolean) : Return Microsoft.Win32.RegistryValueKind.String
            Case GetType(String) : Return Microsoft.Win32.RegistryValueKind.String
            Case GetType(String()) : Return Microsoft.Win32.RegistryValueKind.MultiString
            Case Else : Return Microsoft.Win32.RegistryValueKind.Unknown
        End Select
    End Function

    ''' <summary>
    ''' Reads a value of an open key as T: DWORDs, text and enum names are converted, so True
    ''' stored as text or 1 stored as DWORD both read back as a Boolean. A missing key or value, or
    ''' one that does not convert, gives defaultValue.
    ''' </summary>
    Public Shared Function GetValue(Of T)(ByVal key As Microsoft.Win32.RegistryKey, ByVal valueName As String, ByVal defaultValue As T) As T
        ' Conversion is tried in this order: an exact type match, then enums from a name (ignoring
        ' case) or from a number, then Boolean from numeric text, and finally Convert.ChangeType
        ' with the invariant culture.
        If key Is Nothing Then Return defaultValue
        Dim raw As Object = key.GetValue(valueName, Nothing)
        If raw Is Nothing Then Return defaultValue
        If TypeOf raw Is T Then Return DirectCast(raw, T)
        Try
            If GetType(T).IsEnum Then
                If TypeOf raw Is String Then Return DirectCast([Enum].Parse(GetType(T), DirectCast(raw, String), True), T)
                Return DirectCast([Enum].ToObject(GetType(T), raw), T)
            End If
            ' Numeric text becomes True when it is not zero. For example, "2" gives True and "0"
            ' gives False, which ChangeType alone would reject.
            If GetType(T) Is GetType(Boolean) AndAlso TypeOf raw Is String AndAlso IsNumeric(raw) Then Return CType(CObj(CInt(raw) <> 0), T)
            Return CType(Convert.ChangeType(raw, GetType(T), Globalization.CultureInfo.InvariantCulture), T)
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is OverflowException
            Return defaultValue
        End Try
    End Function

    ''' <summary>
    ''' An Integer value of an open key; a value outside minValue to maxValue gives defaultValue.
    ''' </summary>
    Public Shared Function GetValue(ByVal key As Microsoft.Win32.RegistryKey, ByVal valueName As String, ByVal defaultValue As Integer, ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
        ' A missing or unconvertible value becomes defaultValue before the range test, which it
        ' then passes or fails like any stored number.
        Dim num As Integer = GetValue(Of Integer)(key, valueName, defaultValue)
        If (num < minValue) OrElse (num > maxValue) Then Return defaultValue
        Return num
    End Function

    ''' <summary>
    ''' Deletes every subkey of an open key, with their own subkeys; the key's values stay.
    ''' </summary>
    Public Shared Sub DeleteSubKeys(ByVal key As Microsoft.Win32.RegistryKey)
        ' The names are taken once, before any deletion, so the loop is not disturbed by the
        ' deletions. The key must be writable for DeleteSubKeyTree to succeed.
        For Each name As String In key.GetSubKeyNames()
            key.DeleteSubKeyTree(name)
        Next
    End Sub
End Class
End Namespace

Namespace Shell
''' <summary>
''' Instances come only from GetLoadedHives, which fills their fields; the properties below only
''' read them back.
''' </summary>
Public NotInheritable Class LoadedHive
    Private Const MachineRoot As String = "\REGISTRY\MACHINE\"
    Private Const UserRoot As String = "\REGISTRY\USER\"

    Public Shared Function GetLoadedHives() As LoadedHive()
        ' Each HiveList value name is the native key path of a loaded hive, and its data is that
        ' hive's backing file as a device path.
        Dim HiveListKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\HiveList", False)
        Dim hivelists As New List(Of LoadedHive)(HiveListKey.ValueCount)
        For Each valuename As String In HiveListKey.GetValueNames
            Dim valuedata As String = HiveListKey.GetValue(valuename, Nothing)
            ' Entries with empty data have no file to describe and are skipped.
            If String.IsNullOrEmpty(valuedata) Then Continue For
            Dim hk As New LoadedHive
            hk._hiveName = valuename
            hk._keyPath = ToStandardKeyPath(valuename)
            hk._devicePath = valuedata
            ' The device path is converted to a normal file path so that FileInfo can check it and
            ' read its size.
            hk._filePath = DevicePathConverter.ConvertFromNtPath(valuedata)
            Dim fi As New IO.FileInfo(hk._filePath)
            hk._fileExists = fi.Exists
            ' A missing file has no length to read, so its size stays 0.
            If fi.Exists Then hk._fileSize = fi.Length
            hivelists.Add(hk)
        Next
        Return hivelists.ToArray
    End Function
    Public Shared Function ToStandardKeyPath(ByVal nativePath As String) As String
        Dim hivebottomroot As String = ""
        Dim hivetoproot As String = ""
        ' The prefix is chosen by a case-insensitive match on the machine or user root. A path
        ' matching neither gets an empty prefix.
        If nativePath.StartsWith(MachineRoot, StringComparison.CurrentCultureIgnoreCase) Then
            hivebottomroot = "HKEY_LOCAL_MACHINE"
        ElseIf nativePath.StartsWith(UserRoot, StringComparison.CurrentCultureIgnoreCase) Then
            hivebottomroot = "HKEY_USERS"
        End If
        ' The rest of the path is taken from the index that ListViewHelper.a returns; -1 leaves it
        ' empty.
        Dim index As Integer = ListViewHelper.a(nativePath, "\"c, 3)
        If index > -1 Then hivetoproot = nativePath.Substring(index)
        Return hivebottomroot & hivetoproot
    End Function

    Private Sub New()
    End Sub
#Region "Hive properties"
    Public ReadOnly Property HiveName() As String
        Get
            Return _hiveName
        End Get
    End Property
    Private _hiveName As String
    Public ReadOnly Property KeyPath() As String
        Get
            Return _keyPath
        End Get
    End Property
    Private _keyPath As String
    Public ReadOnly Property DevicePath() As String
        Get
            Return _devicePath
        End Get
    End Property
    Private _devicePath As String
    Public ReadOnly Property FilePath() As String
        Get
            Return _filePath
        End Get
    End Property
    Private _filePath As String
    Public ReadOnly Property FileSize() As Long
        Get
            Return _fileSize
        End Get
    End Property
    Private _fileSize As Long
    Public ReadOnly Property FileExists() As Boolean
        Get
            Return _fileExists
        End Get
    End Property
    Private _fileExists As Boolean
#End Region

    ''' <summary>
    ''' Any existing target file is deleted first because RegSaveKey fails when the file already
    ''' exists. The size of the new file is then returned through fileLength.
    ''' </summary>
    Public Sub ExportHive(ByVal targetFile As String, ByRef fileLength As Long)
        If IO.File.Exists(targetFile) Then IO.File.Delete(targetFile)
        RegistryHelper.SaveKey(_keyPath, targetFile)
        fileLength = New System.IO.FileInfo(targetFile).Length
    End Sub

    Public Sub ReplaceSubKey(ByVal newFile As String, ByVal oldFile As String)
        ' The hive's standard key path is used, so the replacement goes through the same handle
        ' path as RegistryHelper.ReplaceKey.
        RegistryHelper.ReplaceKey(_keyPath, newFile, oldFile)
    End Sub
End Class
End Namespace

Namespace Shell
''' <summary>
''' Takes ownership of a native key handle; the base class treats 0 and -1 as invalid and then never
''' releases them.
''' </summary>
Public NotInheritable Class RegistryKeyHandle
    Inherits SafeHandleZeroOrMinusOneIsInvalid
    Public Sub New(ByVal keyHandle As IntPtr)
        MyBase.New(True)
        MyBase.SetHandle(keyHandle)
    End Sub
    Protected Overrides Function ReleaseHandle() As Boolean
        ' Release reports success only when RegCloseKey returns 0, which is ERROR_SUCCESS.
        Return NativeRegistry.RegCloseKey(handle) = 0
    End Function
End Class
End Namespace
