' Exposes Windows shell, logon, file-protection, environment and Start menu settings as module
' properties whose getters read the registry through MD.getvalue or MD.openkey and whose setters
' write with Microsoft.Win32.Registry.SetValue or remove entries with MD.delvalue and
' MD.delkeytree. Nothing is cached: every get reads the registry afresh and every set writes at
' once, so changes made outside the program show up on the next read. Many Boolean toggles share
' one pattern: true writes DWORD 1 and false deletes the value, so the getter treats a missing
' value and zero alike. Key roots come from MD members such as hklmsw, hkcu, policiesexplorer,
' exploreradvanced and controlset.
Namespace WellaLor
Partial Public Module Reg

    ''' <summary>
    ''' Translates between the raw ShowDriveLettersFirst DWORD and a 0 to 3 index, where the raw
    ''' values are not in index order.
    ''' </summary>
    Public Property sdlf As Integer
        Get
            ' The trailing arguments 0, 0, 4 are passed through to MD.getvalue along with the
            ' fallback 0 used when the value is missing.
            Dim dval = MD.getvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 0, 0, 4)
            ' Raw 0 and raw 3 both map to index 0, so a raw 3 cannot be told apart from a deleted
            ' value once read. For example, raw 3 reads as 0, and writing that 0 back deletes the
            ' value.
            If (dval = 0 Or dval = 3) Then
                Return 0
            ElseIf dval = 4 Then
                Return 1
            ElseIf dval = 1 Then
                Return 2
            ElseIf dval = 2 Then
                Return 3
            End If
        End Get
        Set(value As Integer)
            ' This is the inverse of the getter: index 1 writes 4, 2 writes 1 and 3 writes 2. An
            ' index outside 0 to 3 matches no Case, and the registry is left untouched.
            Select Case value
                Case 0
                    ' Index 0 removes the value instead of writing 0. A later read then falls back
                    ' to 0 and maps back to index 0.
                    MD.delvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst")
                Case 1
                    Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 4)
                Case 2
                    Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 1)
                Case 3
                    Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 2)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The sense is inverted: True means the stored Beep string is "no". A missing value falls back
    ''' to "yes" and reads as False.
    ''' </summary>
    Public Property beep As Boolean
        Get
            ' ToLower makes the comparison case-insensitive, so the "No" written by the setter and
            ' a stored "NO" both read as True.
            Return MD.getvalue(MD.hkcu & "Control Panel\Sound", "Beep", "yes").ToLower = "no"
        End Get
        Set(value As Boolean)
            ' The setter writes capitalised "No" and "Yes" strings, and the getter's ToLower keeps
            ' those matching.
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Control Panel\Sound", "Beep", "No")
            Else
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Control Panel\Sound", "Beep", "Yes")
            End If
        End Set
    End Property

    ''' <summary>
    ''' True when ShowGoButton is "yes" in any case. A missing value falls back to "yes", so it also
    ''' reads as True.
    ''' </summary>
    Public Property sgb As Boolean
        Get
            Return MD.getvalue(MD.hkcu & "Software\Microsoft\Internet Explorer\Main", "ShowGoButton", "yes").tolower = "yes"
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Software\Microsoft\Internet Explorer\Main", "ShowGoButton", "yes")
            Else
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Software\Microsoft\Internet Explorer\Main", "ShowGoButton", "no")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Standard policy toggle: only DWORD 1 reads as True, so a stored 2 or 0 reads False. Turning
    ''' it off deletes the value rather than storing 0.
    ''' </summary>
    Public Property nrs As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoResolveSearch", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoResolveSearch", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoResolveSearch")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same policy pattern as nrs: True writes DWORD 1, and False deletes NoLowDiskSpaceChecks so
    ''' the fallback 0 applies.
    ''' </summary>
    Public Property nldsc As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoLowDiskSpaceChecks", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoLowDiskSpaceChecks", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoLowDiskSpaceChecks")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the policy toggles, turning this off writes an explicit 0 instead of deleting
    ''' SetCommand. Either way the getter reads False.
    ''' </summary>
    Public Property allpath As Boolean

        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Setup\RecoveryConsole", "SetCommand", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Setup\RecoveryConsole", "SetCommand", 1)
            Else
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Setup\RecoveryConsole", "SetCommand", 0)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Machine-wide TEMP under the control set's Session Manager environment. An empty string is
    ''' returned when the value is absent.
    ''' </summary>
    Public Property temp As String
        Get
            Return MD.getvalue(MD.controlset & "Control\Session Manager\Environment", "TEMP", "")
        End Get
        Set(value As String)
            ' Registry.SetValue infers the value kind from the argument, so a String is stored as
            ' a plain string value. Writing "" stores an empty string; it does not delete the
            ' value.
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager\Environment", "TEMP", value)
        End Set
    End Property

    ''' <summary>
    ''' Machine-wide TMP, paired with temp and read and written the same way.
    ''' </summary>
    Public Property tmp As String
        Get
            Return MD.getvalue(MD.controlset & "Control\Session Manager\Environment", "TMP", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager\Environment", "TMP", value)
        End Set
    End Property

    ''' <summary>
    ''' Per-user TEMP under the current user's Environment key. It is separate from the machine-wide
    ''' temp property, and the two can hold different paths.
    ''' </summary>
    Public Property tempuser As String
        Get
            Return MD.getvalue(MD.hkcu & "Environment", "TEMP", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hkcu & "Environment", "TEMP", value)
        End Set
    End Property

    ''' <summary>
    ''' Per-user TMP, the counterpart of tmpuser's machine-wide twin tmp.
    ''' </summary>
    Public Property tmpuser As String
        Get
            Return MD.getvalue(MD.hkcu & "Environment", "TMP", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hkcu & "Environment", "TMP", value)
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes ProgramFilesDir as a plain string. An empty string means the value is
    ''' missing.
    ''' </summary>
    Public Property pfd As String
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion", "ProgramFilesDir", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows\CurrentVersion", "ProgramFilesDir", value)
        End Set
    End Property

    ''' <summary>
    ''' Despite its name, this property holds CommonFilesDir, not a command.
    ''' </summary>
    Public Property cmd As String
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion", "CommonFilesDir", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows\CurrentVersion", "CommonFilesDir", value)
        End Set
    End Property

    ''' <summary>
    ''' Winlogon Shell string. The setter writes whatever it is given, including an empty string.
    ''' </summary>
    Public Property windowshell As String
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "Shell", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "Shell", value)
        End Set
    End Property

    ''' <summary>
    ''' Winlogon UIHost string, read with "" as the fallback.
    ''' </summary>
    Public Property uihost As String
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "UIHost", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "UIHost", value)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other Winlogon strings, an empty GinaDLL deletes the value. Reading then returns
    ''' the "" fallback, so get and set round-trip.
    ''' </summary>
    Public Property GinaDLL As String
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "GinaDLL", "")
        End Get
        Set(value As String)
            If value = "" Then
                MD.delvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "GinaDLL")
            Else
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "GinaDLL", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to the Winlogon value named "system", read with an empty-string fallback.
    ''' </summary>
    Public Property lsass As String
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "system", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "system", value)
        End Set
    End Property

    ''' <summary>
    ''' SourcePath under the Windows Setup key, stored as a plain string.
    ''' </summary>
    Public Property sp As String
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Setup", "SourcePath", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Setup", "SourcePath", value)
        End Set
    End Property

    ''' <summary>
    ''' True only when SFCDisable equals -99. Any other stored number, and a missing value (fallback
    ''' 0), reads False.
    ''' </summary>
    Public Property sfcd As Boolean
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCDisable", 0) = -99
        End Get
        Set(value As Boolean)
            If value Then
                ' -99 goes through Registry.SetValue as an Int32, so it is stored as a DWORD; the
                ' getter's comparison relies on that number coming back.
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCDisable", -99)
            Else
                ' Off writes 0 explicitly instead of deleting SFCDisable.
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCDisable", 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' When SFCDllCacheDir is absent, the getter builds its fallback from MD.sysdir plus
    ''' "\DLLCache" rather than returning "".
    ''' </summary>
    Public Property dllcd As String
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCDllCacheDir", MD.sysdir & "\DLLCache")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCDllCacheDir", value)
        End Set
    End Property

    ''' <summary>
    ''' The getter returns MD.getvalue's result converted to Boolean, so any nonzero number reads
    ''' True. A missing value falls back to 1 and reads True.
    ''' </summary>
    Public Property sfcsp As Boolean
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCShowProgress", 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCShowProgress", 1)
            Else
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCShowProgress", 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The raw SFCScan number is returned, with 0 as the fallback and 0 and 2 passed through to
    ''' MD.getvalue.
    ''' </summary>
    Public Property SFCScan As Integer
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCScan", 0, 0, 2)
        End Get
        Set(value As Integer)
            ' Any integer is written back as given. The setter does not check it against the
            ' numbers passed in the getter.
            Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SFCScan", value)
        End Set
    End Property

    ''' <summary>
    ''' -1 is the sentinel for "not set" in both directions: it is the read fallback, and setting -1
    ''' deletes SfcQuota. For example, set -1, then read, and you get -1.
    ''' </summary>
    Public Property SfcQuota As Integer
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SfcQuota", -1)
        End Get
        Set(value As Integer)
            If value = -1 Then
                MD.delvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SfcQuota")
            Else
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "SfcQuota", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Policy toggle: True stores DWORD 1, and False deletes NoViewContextMenu.
    ''' </summary>
    Public Property nvcm As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoViewContextMenu", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoViewContextMenu", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoViewContextMenu")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Policy toggle for NoManageMyComputerVerb, using the same 1-or-delete pattern.
    ''' </summary>
    Public Property nmmcv As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoManageMyComputerVerb", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoManageMyComputerVerb", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoManageMyComputerVerb")
            End If
        End Set
    End Property

    ''' <summary>
    ''' True only when the default value of the "Send To" handler key equals this CLSID string
    ''' exactly. The comparison is case-sensitive, unlike cmn's.
    ''' </summary>
    Public Property cmst As Boolean
        Get
            Return MD.getvalue(MD.hklmsw + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Send To", "", "") = "{7BA4C740-9E81-11CF-99D3-00AA004AE837}"
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Send To", "", "{7BA4C740-9E81-11CF-99D3-00AA004AE837}")
            Else
                ' Turning it off clears only the key's default value. The handler key itself
                ' stays, and the getter then reads "" and returns False.
                MD.delvalue(MD.hklmsw + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Send To", "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same scheme as cmst, for the "Copy To" handler key and its own CLSID string.
    ''' </summary>
    Public Property cmct As Boolean
        Get
            Return MD.getvalue(MD.hklmsw + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Copy To", "", "") = "{C2FBB630-2971-11D1-A18C-00C04FD75D13}"
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Copy To", "", "{C2FBB630-2971-11D1-A18C-00C04FD75D13}")
            Else
                MD.delvalue(MD.hklmsw + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Copy To", "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same scheme as cmst, for the "Move To" handler key and its own CLSID string.
    ''' </summary>
    Public Property cmmt As Boolean
        Get
            Return MD.getvalue(MD.hklmsw + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Move To", "", "") = "{C2FBB631-2971-11D1-A18C-00C04FD75D13}"
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Move To", "", "{C2FBB631-2971-11D1-A18C-00C04FD75D13}")
            Else
                MD.delvalue(MD.hklmsw + "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Move To", "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' EncryptionContextMenu under MD.exploreradvanced, using the 1-or-delete toggle pattern.
    ''' </summary>
    Public Property ecm As Boolean
        Get
            Return MD.getvalue(MD.exploreradvanced, "EncryptionContextMenu", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.exploreradvanced, "EncryptionContextMenu", 1)
            Else
                MD.delvalue(MD.exploreradvanced, "EncryptionContextMenu")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Presence alone decides the result: True if the dllfile "reg" verb key can be opened,
    ''' whatever it contains.
    ''' </summary>
    Public Property cmdll As Boolean
        Get
            Return MD.openkey(MD.hklmsw & "Classes\dllfile\shell\reg", False) IsNot Nothing
        End Get
        Set(value As Boolean)
            ' Registry.SetValue creates any missing keys, so these four calls build both the reg
            ' and unreg verbs. The command lines come from regsvr32 and unregsvr32.
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\dllfile\shell\reg", "", "Register Server")
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\dllfile\shell\reg\Command", "", regsvr32)
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\dllfile\shell\unreg", "", "UnRegister Server")
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\dllfile\shell\unreg\Command", "", unregsvr32)
            Else
                ' Off removes both verb subtrees, including their Command subkeys.
                MD.delkeytree(MD.hklmsw & "Classes\dllfile\shell\reg")
                MD.delkeytree(MD.hklmsw & "Classes\dllfile\shell\unreg")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same as cmdll for ocxfile: presence of the "reg" verb key is the state.
    ''' </summary>
    Public Property cmocx As Boolean
        Get
            Return MD.openkey(MD.hklmsw & "Classes\ocxfile\shell\reg", False) IsNot Nothing
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\ocxfile\shell\reg", "", "Register Server")
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\ocxfile\shell\reg\Command", "", regsvr32)
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\ocxfile\shell\unreg", "", "UnRegister Server")
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\ocxfile\shell\unreg\Command", "", unregsvr32)
            Else
                MD.delkeytree(MD.hklmsw & "Classes\ocxfile\shell\reg")
                MD.delkeytree(MD.hklmsw & "Classes\ocxfile\shell\unreg")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same verb scheme as cmdll, for the .ax extension key. Only the "reg" key is checked.
    ''' </summary>
    Public Property cmax As Boolean
        Get
            Return MD.openkey(MD.hklmsw & "Classes\.ax\shell\reg", False) IsNot Nothing
        End Get
        Set(value As Boolean)
            If value Then
                ' Also sets a default icon taken from shell32.dll in MD.sysdir. Turning it off
                ' removes only the reg and unreg subtrees, so this defaulticon key stays.
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\.ax\defaulticon", "", MD.sysdir & "\shell32.dll,-154")
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\.ax\shell\reg", "", "Register Server")
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\.ax\shell\reg\Command", "", regsvr32)
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\.ax\shell\unreg", "", "UnRegister Server")
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\.ax\shell\unreg\Command", "", unregsvr32)
            Else
                MD.delkeytree(MD.hklmsw & "Classes\.ax\shell\reg")
                MD.delkeytree(MD.hklmsw & "Classes\.ax\shell\unreg")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter uses "shell" and the setter uses "Shell". Registry key names are
    ''' case-insensitive, so both address the same key.
    ''' </summary>
    Public Property cmhp As Boolean
        Get
            Return MD.openkey(MD.hklmsw & "Classes\exefile\shell\RThp", False) IsNot Nothing
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\exefile\Shell\RThp", "", "Start High Priority")
                ' The doubled quotes yield cmd.exe /c start "hp" /high "%1". The first quoted
                ' argument is start's window title, so the quoted path that follows is taken as
                ' the program.
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\exefile\Shell\RThp\command", "", "cmd.exe /c start ""hp"" /high ""%1""")
            Else
                MD.delkeytree(MD.hklmsw & "Classes\exefile\Shell\RThp")
            End If
        End Set
    End Property

    Public Property cmlp As Boolean
        Get
            Return MD.openkey(MD.hklmsw & "Classes\exefile\shell\RTlp", False) IsNot Nothing
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\exefile\Shell\RTlp", "", "Start Low Priority")
                ' Same form as cmhp, with the title "lp" and start's /low switch.
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\exefile\Shell\RTlp\command", "", "cmd.exe /c start ""lp"" /low ""%1""")
            Else
                ' Any exception from removing the RTlp tree is swallowed here, whereas cmhp lets
                ' it propagate.
                Try
                    MD.delkeytree(MD.hklmsw & "Classes\exefile\Shell\RTlp")
                Catch
                End Try
            End If
        End Set
    End Property

    ''' <summary>
    ''' System-policy toggle for NoInternetOpenWith under Policies\System, using the 1-or-delete
    ''' pattern.
    ''' </summary>
    Public Property niow As Boolean
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Policies\System", "NoInternetOpenWith", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Policies\System", "NoInternetOpenWith", 1)
            Else
                ' The path is spelled in lower case here. Registry paths are case-insensitive, so
                ' this deletes the same value that was written above.
                MD.delvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\policies\system", "NoInternetOpenWith")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads True in either of two ways. The "New" handler's default value may match the CLSID in
    ''' any case, thanks to ToUpper. Or a handler key named by the CLSID itself may exist.
    ''' </summary>
    Public Property cmn As Boolean
        Get
            Return MD.getvalue(MD.hklmsw & "Classes\Directory\Background\shellex\ContextMenuHandlers\New", "", "").toupper =
              "{D969A300-E7FF-11D0-A93B-00A0C90F2719}" Or MD.openkey(MD.hklmsw & "Classes\Directory\Background\shellex\ContextMenuHandlers\{D969A300-E7FF-11D0-A93B-00A0C90F2719}") IsNot Nothing
        End Get
        Set(value As Boolean)
            If value Then
                ' Turning it on writes only the "New" form. It does not create the CLSID-named
                ' key.
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\Directory\Background\shellex\ContextMenuHandlers\New", "", "{D969A300-E7FF-11D0-A93B-00A0C90F2719}")
            Else
                ' Turning it off clears both forms the getter accepts, so the getter reads False
                ' afterwards.
                MD.delvalue(MD.hklmsw & "Classes\Directory\Background\shellex\ContextMenuHandlers\New", "")
                MD.delkeytree(MD.hklmsw & "Classes\Directory\Background\shellex\ContextMenuHandlers\{D969A300-E7FF-11D0-A93B-00A0C90F2719}")
            End If
        End Set
    End Property

    ''' <summary>
    ''' State is whether the exefile "runas" verb key exists.
    ''' </summary>
    Public Property cmra As Boolean
        Get
            Return MD.openkey(MD.hklmsw & "Classes\exefile\shell\runas", False) IsNot Nothing
        End Get
        Set(value As Boolean)
            If value Then
                ' Writing the command subkey implicitly creates the parent runas key that the
                ' getter checks. The command quotes the file as "%1" and passes any remaining
                ' arguments through %*.
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\exefile\shell\runas\command", "", """%1"" %*")
            Else
                MD.delkeytree(MD.hklmsw & "Classes\exefile\shell\runas")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Adds or removes a "Command Prompt" verb on folders. The getter checks only that the CMD key
    ''' exists.
    ''' </summary>
    Public Property cmdhere As Boolean
        Get
            Return MD.openkey(MD.hklmsw & "Classes\Folder\shell\CMD", False) IsNot Nothing
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\Folder\shell\CMD", "", "Command Prompt")
                ' /k keeps the prompt open after the cd into the quoted folder path.
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Classes\Folder\shell\CMD\command", "", "cmd.exe /k cd ""%1""")
            Else
                MD.delkeytree(MD.hklmsw & "Classes\Folder\shell\CMD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Handled as a string: "400" is the fallback, and 0, 65535, 65535 are passed through to
    ''' MD.getvalue.
    ''' </summary>
    Public Property msd As String
        Get
            Return MD.getvalue(MD.hkcu & "Control Panel\Desktop", "MenuShowDelay", "400", 0, 65535, 65535)
        End Get
        Set(value As String)
            ' The setter stores the string unchanged, with no numeric check.
            Microsoft.Win32.Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "MenuShowDelay", value)
        End Set
    End Property

    ''' <summary>
    ''' Start menu policy toggles from here to the end all follow one pattern. DWORD 1 reads True;
    ''' setting False deletes the value, and the fallback 0 then reads False.
    ''' </summary>
    Public Property nssm As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoSimpleStartMenu", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoSimpleStartMenu", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoSimpleStartMenu")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NoUserNameInStartMenu, using the same policy pattern.
    ''' </summary>
    Public Property nunism As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoUserNameInStartMenu", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoUserNameInStartMenu", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoUserNameInStartMenu")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NoStartMenuMorePrograms, using the same policy pattern.
    ''' </summary>
    Public Property nsmmp As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoStartMenuMorePrograms", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoStartMenuMorePrograms", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoStartMenuMorePrograms")
            End If
        End Set
    End Property

    ''' <summary>
    ''' StartMenuLogoff is read as True only when it equals 1, even though its name has no "No"
    ''' prefix.
    ''' </summary>
    Public Property sml As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "StartMenuLogoff", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "StartMenuLogoff", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "StartMenuLogoff")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NoClose, using the same policy pattern.
    ''' </summary>
    Public Property nc As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoClose", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoClose", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoClose")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NoSMHelp, using the same policy pattern.
    ''' </summary>
    Public Property nsmh As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoSMHelp", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoSMHelp", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoSMHelp")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NoFind, using the same policy pattern.
    ''' </summary>
    Public Property nf As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoFind", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoFind", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoFind")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NoRun, using the same policy pattern.
    ''' </summary>
    Public Property nr As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoRun", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoRun", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoRun")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NoStartMenuPinnedList, using the same policy pattern.
    ''' </summary>
    Public Property nsmpl As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoStartMenuPinnedList", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoStartMenuPinnedList", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoStartMenuPinnedList")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NoStartMenuMFUprogramsList, using the same policy pattern.
    ''' </summary>
    Public Property nsmmsupl As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoStartMenuMFUprogramsList", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoStartMenuMFUprogramsList", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoStartMenuMFUprogramsList")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NoCommonGroups, using the same policy pattern.
    ''' </summary>
    Public Property ncg As Boolean
        Get
            Return MD.getvalue(MD.policiesexplorer, "NoCommonGroups", 0) = 1
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoCommonGroups", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoCommonGroups")
            End If
        End Set
    End Property

End Module
End Namespace
