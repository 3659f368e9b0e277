' Binds each system or Explorer setting to a class derived from ValueTweak. In each class,
' ApplyOff reads the setting's current state and SetValue writes a new one. The four font
' smoothing classes pick a route from RegistryRedirector.SkipBackup. While it is True they use
' values under Control Panel\Desktop. Otherwise they query and set the live system parameter
' through SystemInformation and App.Imaging.SystemParameters. The other classes each work on
' registry values under a RegistryRedirector root, and the two methods of a class must agree on
' path, value name and encoding, while the Scancode Map class also parks an earlier map under
' "Scancode Map-" between calls.
Imports Microsoft.Win32

Namespace App.ExplorerPolicies

    'disable_Font_Smoothing
    Friend NotInheritable Class FontSmoothingEnabledPolicy
        Inherits ValueTweak(Of Boolean)

        Private Const SpiGetFontSmoothing As Integer = 74
        ''' <summary>
        ''' Only this Set constant reaches App.Imaging.SystemParameters in this class. It is used in
        ''' the live branch of SetValue, while the live read goes through SystemInformation.
        ''' </summary>
        Private Const SpiSetFontSmoothing As Integer = 75

        ''' <summary>
        ''' Reads from the same store that SetValue writes to in the current SkipBackup mode. A
        ''' value set in one mode is therefore read back from that same mode, not from the other
        ''' store.
        ''' </summary>
        Public Overrides Function ApplyOff() As Boolean
            If RegistryRedirector.SkipBackup Then
                ' The stored value is compared as a string, and only "2" counts as enabled. An
                ' absent value falls back to "0" and reads False, and any other string such as "1"
                ' also reads False.
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "FontSmoothing", "0") = "2"
            End If
            ' If SystemInformation throws, the empty Catch swallows it and the function ends
            ' without a Return. Visual Basic then yields the Boolean default, so the caller sees
            ' False.
            Try
                Return SystemInformation.IsFontSmoothingEnabled
            Catch
            End Try
        End Function

        Public Overrides Sub SetValue(value As Boolean)
            If RegistryRedirector.SkipBackup Then
                ' Writes "2" for True and "0" for False, the strings that ApplyOff compares
                ' against. It passes DefaultValueAction.None where most policy classes further
                ' down pass DeleteWhenFalse.
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "FontSmoothing", "2", "0", RegistryRedirector.DefaultValueAction.None)
            Else
                ' Live branch: changes the system parameter directly instead of the registry
                ' value. This matches the SystemInformation read that ApplyOff uses when
                ' SkipBackup is False.
                Global.App.Imaging.SystemParameters.SetBoolParameter(SpiSetFontSmoothing, value)
            End If
        End Sub
    End Class

    'Font_Smoothing Type
    Friend NotInheritable Class FontSmoothingTypePolicy
        Inherits ValueTweak(Of Integer)

        Private Const SpiGetFontSmoothingType As Integer = 8202
        Private Const SpiSetFontSmoothingType As Integer = 8203

        ''' <summary>
        ''' The two modes read different sources, a registry integer or
        ''' SystemInformation.FontSmoothingType, and SetValue mirrors the same split.
        ''' </summary>
        Public Overrides Function ApplyOff() As Integer
            If RegistryRedirector.SkipBackup Then
                ' Reads through ReadIntClamped with the literals 0, 0, 2 and False. These are the
                ' same arguments the integer policy classes for DisableRegistryTools, DisableCMD
                ' and DisableMSI pass.
                Return RegistryRedirector.ReadIntClamped(RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "FontSmoothingType", 0, 0, 2, False)
            End If
            ' On an exception the empty Catch falls through with no Return, so the result is the
            ' Integer default 0.
            Try
                Return SystemInformation.FontSmoothingType
            Catch
            End Try
        End Function

        Public Overrides Sub SetValue(value As Integer)
            If RegistryRedirector.SkipBackup Then
                ' Passes False and Nothing as the last two arguments of WriteValueUnlessDefault.
                ' The integer policy classes below pass True and 0 in those places.
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "FontSmoothingType", value, False, Nothing)
            Else
                ' Live branch: hands the integer straight to SetIntParameter together with the Set
                ' constant of this class.
                Global.App.Imaging.SystemParameters.SetIntParameter(SpiSetFontSmoothingType, value)
            End If
        End Sub
    End Class

    'Smoothing_Contrast
    Friend NotInheritable Class FontSmoothingContrastPolicy
        Inherits ValueTweak(Of Integer)

        Private Const SpiGetFontSmoothingContrast As Integer = 8204
        Private Const SpiSetFontSmoothingContrast As Integer = 8205

        ''' <summary>
        ''' Both registry branches of this class use the value name FontSmoothingGamma, so the read
        ''' and the write stay on one value.
        ''' </summary>
        Public Overrides Function ApplyOff() As Integer
            If RegistryRedirector.SkipBackup Then
                ' A stored FontSmoothingGamma is passed through CInt. An absent value falls back
                ' to 1400, so ApplyOff returns 1400 in registry mode.
                Return CInt(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "FontSmoothingGamma", 1400))
            End If
            Try
                Return SystemInformation.FontSmoothingContrast
            Catch
                ' Unlike the two classes above, this one returns 0 explicitly when
                ' SystemInformation throws. The result is the same as the implicit Integer
                ' default.
                Return 0
            End Try
        End Function

        Public Overrides Sub SetValue(value As Integer)
            If RegistryRedirector.SkipBackup Then
                ' Takes the same call shape as the font smoothing type write, with False and
                ' Nothing as the trailing arguments.
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "FontSmoothingGamma", value, False, Nothing)
            Else
                ' Live branch: sets the parameter with the Set constant of this class instead of
                ' touching the registry.
                Global.App.Imaging.SystemParameters.SetIntParameter(SpiSetFontSmoothingContrast, value)
            End If
        End Sub
    End Class

    'FontSmoothingOrientation
    Friend NotInheritable Class FontSmoothingOrientationPolicy
        Inherits ValueTweak(Of Boolean)

        Private Const SpiGetFontSmoothingOrientation As Integer = 8210
        Private Const SpiSetFontSmoothingOrientation As Integer = 8211

        Public Overrides Function ApplyOff() As Boolean
            If RegistryRedirector.SkipBackup Then
                ' An absent value falls back to 1 and therefore reads True. Any positive number
                ' also reads True, and 0 or a negative number reads False.
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "FontSmoothingOrientation", 1) > 0
            End If
            ' This live read has no Try block, so an exception from QueryBoolParameter reaches the
            ' caller. The other font smoothing reads swallow exceptions instead.
            Return Global.App.Imaging.SystemParameters.QueryBoolParameter(SpiGetFontSmoothingOrientation)
        End Function

        Public Overrides Sub SetValue(value As Boolean)
            If RegistryRedirector.SkipBackup Then
                ' BoolToInt turns the flag into the integer form that ApplyOff tests with > 0 on
                ' the registry side.
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "FontSmoothingOrientation", SystemHelper.BoolToInt(value), False, Nothing)
            Else
                ' Live branch: SetBoolParameter takes the Boolean directly, so no conversion is
                ' needed here.
                Global.App.Imaging.SystemParameters.SetBoolParameter(SpiSetFontSmoothingOrientation, value)
            End If
        End Sub
    End Class

    'disable_User_Account_Control
    Friend NotInheritable Class UacEnabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads EnableLUA through GetBoolValue with False as the last argument. The value
            ' lives under the LocalMachineSoftware root, not under the current user.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\Policies\System", "EnableLUA", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Writes 1 for True and 0 for False and passes DefaultValueAction.None. Most policy
            ' classes below pass DeleteWhenFalse instead.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\Policies\System", "EnableLUA", 1, 0, RegistryRedirector.DefaultValueAction.None)
        End Sub
    End Class

    'disable_Encrypting_File_System
    Friend NotInheritable Class EncryptingFileSystemPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' An absent EfsConfiguration falls back to 0. CBool then maps 0 to False and any other
            ' number, such as 2, to True.
            Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows NT\CurrentVersion\EFS", "EfsConfiguration", 0))
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Uses the same 1 and 0 encoding that the CBool read expects, and passes
            ' DeleteWhenFalse as the final argument.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows NT\CurrentVersion\EFS", "EfsConfiguration", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Registry_Editor
    Friend NotInheritable Class RegistryToolsDisabledPolicy
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' Integer policy. The literal 0 appears both in this read and as the last argument of
            ' the write in SetValue. Keep the two in step if the encoding of an unset value
            ' changes.
            Return RegistryRedirector.ReadIntClamped(RegistryRedirector.CurrentUserRoot & "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "DisableRegistryTools", 0, 0, 2, False)
        End Function

        Public Overrides Sub SetValue(value As Integer)
            ' Passes True and 0 as trailing arguments, the same pattern used for DisableCMD and
            ' DisableMSI.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "DisableRegistryTools", value, True, 0)
        End Sub
    End Class

    'disable_Task_Manager
    Friend NotInheritable Class TaskManagerDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' An absent DisableTaskMgr falls back to 0 and reads False, and any nonzero number
            ' reads True through CBool.
            Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableTaskMgr", 0))
        End Function

        Public Overrides Sub SetValue(value As Boolean)
            ' Stores 1 or 0 in the per-user policy key and passes DeleteWhenFalse as the final
            ' argument.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableTaskMgr", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_System_Restore
    Friend NotInheritable Class SystemRestoreDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads DisableSR from the SystemRestore policy key. An absent value falls back to 0
            ' and reads False.
            Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware & "Policies\Microsoft\Windows NT\SystemRestore", "DisableSR", 0))
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Writes 1 or 0 with DeleteWhenFalse, matching the CBool read of ApplyOff.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware & "Policies\Microsoft\Windows NT\SystemRestore", "DisableSR", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' Shares the SystemRestore policy key with the class above but owns the value DisableConfig.
    ''' The two values are read and written independently.
    ''' </summary>
    Friend NotInheritable Class SystemRestoreConfigDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads DisableConfig the same way: the fallback 0 gives False, and any nonzero number
            ' gives True.
            Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware & "Policies\Microsoft\Windows NT\SystemRestore", "DisableConfig", 0))
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Writes 1 or 0 to DisableConfig only and leaves DisableSR untouched.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware & "Policies\Microsoft\Windows NT\SystemRestore", "DisableConfig", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'enable_Guest_Logon
    Friend NotInheritable Class ForceGuestAccessPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Inverted encoding. ApplyOff is True only when ForceGuest is exactly 0. An absent
            ' value falls back to 1 and reads False, and so does a stored 2.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Control\Lsa", "ForceGuest", 1) = 0
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' The write mirrors the inverted read: it passes 0 for True and 1 for False, still
            ' with DeleteWhenFalse.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot & "Control\Lsa", "ForceGuest", 0, 1, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Security_Tab
    Friend NotInheritable Class SecurityTabHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Compares with = 1, so only exactly 1 reads True. A stored 2 reads False here, while
            ' the CBool reads elsewhere in this file treat 2 as True.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.PolicyExplorerKey, "NoSecurityTab", 0) = 1
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Writes 1 for True, the only number this read accepts as set.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoSecurityTab", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'enable_Copy_Source_Object_Permissions
    Friend NotInheritable Class ForceCopyAclWithFilePolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads ForceCopyACLWithFile through GetBoolValue with False as the last argument,
            ' under PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "ForceCopyACLWithFile", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Stores 1 or 0 under the same key and name that ApplyOff reads.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "ForceCopyACLWithFile", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Hardware_Tab
    Friend NotInheritable Class HardwareTabHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoHardwareTab from PolicyExplorerKey with False as the last argument of
            ' GetBoolValue.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoHardwareTab", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Writes 1 or 0 with DeleteWhenFalse under the same key and name.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoHardwareTab", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'enable_USB/1394_A/V_Device_Write_Protect
    Friend NotInheritable Class WriteProtectRemovableStoragePolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads WriteProtect under the CurrentControlSetRoot storage policy key. An absent
            ' value falls back to 0 and reads False.
            Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Control\StorageDevicePolicies", "WriteProtect", 0))
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Uses the same path as ApplyOff, so the write and the later read agree.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot & "Control\StorageDevicePolicies", "WriteProtect", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_CD_Burning
    Friend NotInheritable Class CdBurningDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoCDBurning through GetBoolValue under PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoCDBurning", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoCDBurning", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Command_Prompt
    Friend NotInheritable Class CommandPromptDisabledPolicy
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' Integer policy under the per-user Software\Policies tree. The literals match the
            ' DisableRegistryTools class, including the 0 shared with the write.
            Return RegistryRedirector.ReadIntClamped(RegistryRedirector.CurrentUserRoot & "Software\Policies\Microsoft\Windows\System", "DisableCMD", 0, 0, 2, False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' Passes True and 0 as trailing arguments, the same as the other integer policy
            ' writes.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Software\Policies\Microsoft\Windows\System", "DisableCMD", value, True, 0)
        End Sub
    End Class

    'Disable Windows Installer
    Friend NotInheritable Class WindowsInstallerDisabledPolicy
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' Same integer pattern as DisableCMD, but the value DisableMSI is read from the
            ' LocalMachineSoftware root instead of the current user.
            Return RegistryRedirector.ReadIntClamped(RegistryRedirector.LocalMachineSoftware & "Policies\Microsoft\Windows\Installer", "DisableMSI", 0, 0, 2, False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' Writes under LocalMachineSoftware, so this class changes a machine-wide value rather
            ' than a per-user one.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware & "Policies\Microsoft\Windows\Installer", "DisableMSI", value, True, 0)
        End Sub
    End Class

    'Allow_System_To_Be_Undocked_Without_Having_To_Log_On
    Friend NotInheritable Class UndockWithoutLogonPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads UndockWithoutLogon from PolicySystemKey, not from PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicySystemKey, "UndockWithoutLogon", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Uses PolicySystemKey, the same key as ApplyOff.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicySystemKey, "UndockWithoutLogon", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'hide_Shared_Documents
    Friend NotInheritable Class SharedDocumentsHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoSharedDocuments through GetBoolValue under PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoSharedDocuments", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoSharedDocuments", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'Do_Not_Move_Deleted_File_To_Recycle_Bin
    Friend NotInheritable Class RecycleBinHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' The value read here is NoRecycleFiles, under PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoRecycleFiles", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoRecycleFiles", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_ALL_Windows_Keys
    Friend NotInheritable Class WinKeysDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoWinKeys from PolicyExplorerKey. This class is separate from the Scancode Map
            ' class below, which changes a different key.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoWinKeys", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoWinKeys", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'Scancode_Map
    Friend NotInheritable Class ScancodeMapKeyboardLayoutPolicy
        Inherits ValueTweak(Of Boolean)

        ''' <summary>
        ''' The 24-byte map that SetValue writes when True and that ApplyOff compares against byte
        ''' for byte. Changing any byte changes both what is written and what counts as already
        ''' applied.
        ''' </summary>
        Private ReadOnly Disabled_Value As Byte() = {0, 0, 0, 0, 0, 0,
                                                     0, 0, 3, 0, &H0, &H0,
                                                     0, 0, &H5B, &HE0, 0, 0,
                                                     &H5C, &HE0, 0, &H0, 0, 0}

        Public Overrides Function ApplyOff() As Boolean
            Dim currentValue As Byte()
            ' Because the fallback is an empty array, an absent value arrives as a zero-length
            ' array. That never equals the 24-byte Disabled_Value, so ApplyOff reads False.
            Dim disabledValue As Byte() = {}

            ' Converts the stored Scancode Map value to a Byte array with CType.
            currentValue = CType(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Control\Keyboard Layout", "Scancode Map", disabledValue), Byte())
            ' Returns False before SequenceEqual, which would throw if given Nothing as its first
            ' sequence.
            If currentValue Is Nothing Then
                Return False
            End If
            ' Only an exact byte-for-byte match counts as applied. Any other stored map reads
            ' False, even one that differs by a single byte or has extra trailing bytes.
            Return currentValue.SequenceEqual(Disabled_Value)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' This full key path serves the RegistryHelper calls and the Registry.GetValue call
            ' below. Registry.GetValue accepts only key names that begin with a root key name such
            ' as HKEY_LOCAL_MACHINE.
            Dim KeyPath As String = RegistryRedirector.CurrentControlSetRoot & "Control\Keyboard Layout"
            Dim ValueName As String = "Scancode Map"

            If value Then
                ' The rename has to come before the write. Otherwise the write would replace the
                ' existing map and there would be nothing left to restore. If the live value is
                ' already Disabled_Value, as after enabling twice, it is not moved, and the saved
                ' copy stays the map to restore.
                If Global.Shell.RegistryHelper.ValueExists(KeyPath, ValueName) AndAlso Not ApplyOff() Then
                    ' Moves the existing map to the backup name "Scancode Map-".
                    Global.Shell.RegistryHelper.RenameValue(KeyPath, ValueName, "Scancode Map-")
                End If
                ' Writes Disabled_Value whether or not a map was moved aside, so enabling also
                ' works when the key held no map before.
                RegistryRedirector.WriteValueUnlessDefault(KeyPath, ValueName, Disabled_Value, False, Nothing)
            Else
                ' Turning off first removes the live map. If no saved copy exists, the key is left
                ' with no Scancode Map at all.
                RegistryRedirector.DeleteValue(KeyPath, ValueName)

                ' Without a saved copy there is nothing to move back, so the method ends here.
                If Not Global.Shell.RegistryHelper.ValueExists(KeyPath, "Scancode Map-") Then
                    Return
                End If

                ' Reads the saved copy directly with Registry.GetValue. This returns Nothing if
                ' the value is gone by the time of the read.
                Dim valueToImport As Object = Registry.GetValue(KeyPath, "Scancode Map-", Nothing)
                ' Tests the saved copy against Disabled_Value before putting it back under
                ' "Scancode Map".
                Try
                    ' A saved copy equal to Disabled_Value would leave the keys disabled if it
                    ' were restored, so it stays under "Scancode Map-" instead.
                    If Not CType(valueToImport, Byte()).SequenceEqual(Disabled_Value) Then
                        Global.Shell.RegistryHelper.RenameValue(KeyPath, "Scancode Map-", ValueName)
                    End If
                Catch
                    ' A saved copy that cannot be compared is still moved back. Examples are a
                    ' non-binary value that makes CType throw, or Nothing that makes SequenceEqual
                    ' throw, and in both cases the earlier value returns under the live name.
                    Global.Shell.RegistryHelper.RenameValue(KeyPath, "Scancode Map-", ValueName)
                End Try
            End If
        End Sub
    End Class

    'disable_Windows_Update
    Friend NotInheritable Class WindowsUpdateDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoWindowsUpdate through GetBoolValue under PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoWindowsUpdate", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoWindowsUpdate", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Change_Personal_Folder_Path
    Friend NotInheritable Class PersonalDirChangeDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Calls GetBoolValue without the explicit False argument that the other classes pass.
            ' An absent value therefore reads as whatever that overload returns by default.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "DisablePersonalDirChange")
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' The write follows the common 1, 0 and DeleteWhenFalse pattern, whatever default the
            ' read uses.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "DisablePersonalDirChange", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'No_Default_Administrator_Owner
    Friend NotInheritable Class DefaultAdminOwnerDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Tests > 0, so an absent value falls back to 0 and reads False. Only positive numbers
            ' read True, and a negative number reads False.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Control\Lsa", "NoDefaultAdminOwner", 0) > 0
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Writes 1, which the > 0 test reads as True, under the Lsa key of
            ' CurrentControlSetRoot.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot & "Control\Lsa", "NoDefaultAdminOwner", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Internet_Explorer\Connection_Options
    Friend NotInheritable Class InternetConnectionSettingsLockedPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads Connection Settings under the per-user Internet Explorer policy key. An absent
            ' value falls back to 0 and reads False through CBool.
            Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Software\Policies\Microsoft\Internet Explorer\Control Panel", "Connection Settings", 0))
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' The value name contains a space and has to match the read exactly.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentUserRoot & "Software\Policies\Microsoft\Internet Explorer\Control Panel", "Connection Settings", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Recent_Documents_History
    Friend NotInheritable Class RecentDocsHistoryDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoRecentDocsHistory through GetBoolValue under PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoRecentDocsHistory", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoRecentDocsHistory", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' Owns ClearRecentDocsOnExit, a separate value from NoRecentDocsHistory above. The two are
    ''' read and written independently.
    ''' </summary>
    Friend NotInheritable Class ClearRecentDocsOnExitPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads ClearRecentDocsOnExit with False as the last argument of GetBoolValue.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "ClearRecentDocsOnExit", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "ClearRecentDocsOnExit", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Map_Network_Drive_And_Disconnect_Network_Drive
    Friend NotInheritable Class NetConnectDisconnectDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoNetConnectDisconnect from PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoNetConnectDisconnect", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoNetConnectDisconnect", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'Enforce_Shell_Extension_Security
    Friend NotInheritable Class ShellExtensionSecurityPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads EnforceShellExtensionSecurity from PolicyExplorerKey with False as the last
            ' argument.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "EnforceShellExtensionSecurity", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "EnforceShellExtensionSecurity", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    ''' <summary>
    ''' First of four classes that share PolicyExplorerKey, each owning one Disable...Run value.
    ''' Setting one of them leaves the other three untouched.
    ''' </summary>
    Friend NotInheritable Class LocalMachineRunDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads DisableLocalMachineRun, a different value from DisableLocalMachineRunOnce in
            ' the next class.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "DisableLocalMachineRun", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "DisableLocalMachineRun", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class LocalMachineRunOnceDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads DisableLocalMachineRunOnce. The value name differs from the class above only
            ' by the RunOnce suffix.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "DisableLocalMachineRunOnce", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "DisableLocalMachineRunOnce", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class CurrentUserRunDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads DisableCurrentUserRun under PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "DisableCurrentUserRun", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "DisableCurrentUserRun", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class CurrentUserRunOnceDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads DisableCurrentUserRunOnce, the last of the four Run values.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "DisableCurrentUserRunOnce", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "DisableCurrentUserRunOnce", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Control_Panel
    Friend NotInheritable Class ControlPanelDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoControlPanel through GetBoolValue under PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoControlPanel", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoControlPanel", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'enable_Classic_Control_Panel
    Friend NotInheritable Class ClassicControlPanelModePolicy
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' Tri-state result: 1 or 0 from the Boolean reading when ForceClassicControlPanel
            ' exists, and 2 when it does not. The existence test comes first so an absent value
            ' returns 2 instead of 0.
            If Global.Shell.RegistryHelper.ValueExists(RegistryRedirector.PolicyExplorerKey, "ForceClassicControlPanel") Then
                Return If(Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "ForceClassicControlPanel", False), 1, 0)
            End If
            Return 2
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' The literal 2 given to WriteValueUnlessEqual is the same code ApplyOff returns for
            ' an absent value. Keep the two in step if the codes change.
            RegistryRedirector.WriteValueUnlessEqual(RegistryRedirector.PolicyExplorerKey, "ForceClassicControlPanel", value, 2)
        End Sub
    End Class

    Friend NotInheritable Class MyComputerPropertiesHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoPropertiesMyComputer through GetBoolValue under PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoPropertiesMyComputer", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoPropertiesMyComputer", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Folder_Option
    Friend NotInheritable Class FolderOptionsHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoFolderOptions from PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoFolderOptions", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoFolderOptions", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Associate_File_Extension
    Friend NotInheritable Class FileAssociationHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoFileAssociate from PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoFileAssociate", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoFileAssociate", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Taskbar_And_Start_Menu
    Friend NotInheritable Class TaskbarSettingsHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoSetTaskbar from PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoSetTaskbar", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoSetTaskbar", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Display
    Friend NotInheritable Class ControlPanelDisplayHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' This and the following display classes use PolicySystemKey, except the Themes tab
            ' class, which uses PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicySystemKey, "NoDispCPL", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicySystemKey, "NoDispCPL", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Settings_Tab
    Friend NotInheritable Class DisplaySettingsPageHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoDispSettingsPage from PolicySystemKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicySystemKey, "NoDispSettingsPage", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicySystemKey, "NoDispSettingsPage", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_Desktop_Tab
    Friend NotInheritable Class DisplayBackgroundPageHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoDispBackgroundPage from PolicySystemKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicySystemKey, "NoDispBackgroundPage", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicySystemKey, "NoDispBackgroundPage", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'disable_ScreenSaver_Tab
    Friend NotInheritable Class ScreenSaverPageHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoDispScrSavPage from PolicySystemKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicySystemKey, "NoDispScrSavPage", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicySystemKey, "NoDispScrSavPage", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class AppearancePageHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoDispAppearancePage from PolicySystemKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicySystemKey, "NoDispAppearancePage", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicySystemKey, "NoDispAppearancePage", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'NoThemes Tab
    Friend NotInheritable Class ThemesTabHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Unlike the display page classes around it, this class reads NoThemesTab from
            ' PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoThemesTab", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoThemesTab", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'ScreenSaver_Enabled
    Friend NotInheritable Class ScreenSaverActivePolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Inverted like ForceGuest. An absent value falls back to 1 and reads False, and only
            ' a stored 0 reads True.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaveActive", 1) = 0
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Passes 0 for True and 1 for False, mirroring the inverted read.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentUserRoot & "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaveActive", 0, 1, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class ScreenSaverSecurePolicy
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' The literal 2 appears in this read and again as the value passed to
            ' WriteValueUnlessEqual. This is the same pattern as ClassicControlPanelModePolicy,
            ' and the numbers must stay in step.
            Return RegistryRedirector.ReadIntInRange(RegistryRedirector.CurrentUserRoot & "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaverIsSecure", 2, 0, 2, 2)
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' Writes under the same per-user Control Panel\Desktop policy key that
            ' ScreenSaverActivePolicy uses.
            RegistryRedirector.WriteValueUnlessEqual(RegistryRedirector.CurrentUserRoot & "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaverIsSecure", value, 2)
        End Sub
    End Class

    Friend NotInheritable Class ScreenSaverGracePeriodPolicy
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' Reads ScreenSaverGracePeriod from WinlogonKey with the literals -1, 1, 86400 and -1.
            ' The same -1 is the trailing argument of the write.
            Return RegistryRedirector.ReadIntInRange(RegistryRedirector.WinlogonKey, "ScreenSaverGracePeriod", -1, 1, 86400, -1)
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' Passes True and -1 as trailing arguments, where the other integer policy writes pass
            ' True and 0.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.WinlogonKey, "ScreenSaverGracePeriod", value, True, -1)
        End Sub
    End Class

    'NoVisualStyle_Choices
    Friend NotInheritable Class VisualStyleChoiceHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoVisualStyleChoice from PolicySystemKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicySystemKey, "NoVisualStyleChoice", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicySystemKey, "NoVisualStyleChoice", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class ColorChoiceHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoColorChoice from PolicySystemKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicySystemKey, "NoColorChoice", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicySystemKey, "NoColorChoice", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class SizeChoiceHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoSizeChoice from PolicySystemKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicySystemKey, "NoSizeChoice", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicySystemKey, "NoSizeChoice", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'Disable Start Menu Animation
    Friend NotInheritable Class ChangeAnimationDisabledPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoChangeAnimation from PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoChangeAnimation", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoChangeAnimation", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    'Disable Keyboard Navigation Indicators change
    Friend NotInheritable Class KeyboardNavIndicatorsLockedPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Reads NoChangeKeyboardNavigationIndicators from PolicyExplorerKey with False as the
            ' last argument.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoChangeKeyboardNavigationIndicators", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoChangeKeyboardNavigationIndicators", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

    Friend NotInheritable Class AddRemoveProgramsHiddenPolicy
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' The only class here that reads from UninstallPolicyKey, under the value name
            ' NoAddRemovePrograms.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.UninstallPolicyKey, "NoAddRemovePrograms", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Writes 1 or 0 with DeleteWhenFalse to the same UninstallPolicyKey value.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.UninstallPolicyKey, "NoAddRemovePrograms", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub
    End Class

End Namespace
