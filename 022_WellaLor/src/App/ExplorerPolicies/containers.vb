' Each class here maps one shell, boot, device or display option onto a single stored setting,
' mostly a registry value, and a few onto system parameters. Each one is a sealed ValueTweak
' subclass with the same two-method shape. ApplyOff reads the current state through
' RegistryRedirector, Shell.RegistryHelper or the SystemParameters helper, and supplies a fallback
' when the value is missing. SetValue writes the state back, either as a fixed pair of stored
' values for the two Boolean states or as the given number or text. The classes share no state and
' can be called in any order; their only link is the static key paths and helpers they all go
' through.
Imports Microsoft.Win32

Namespace App.ExplorerPolicies

    ''' <summary>
    ''' The Boolean flag is stored as ForceNoSysLock under the DirectDraw key. SetValue passes 1 for
    ''' True and 0 for False, together with DeleteWhenFalse. EmulationOnly, DisableDP2, SoftwareOnly
    ''' and EnableBigLba below use the same read and write shape.
    ''' </summary>
    Friend NotInheritable Class ForceNoSysLockSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' There is no explicit comparison, so the Boolean result relies on the implicit
            ' conversion of the read value: a stored nonzero number reads as True, while a stored
            ' 0 or a missing value (fallback 0) reads as False.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.DirectDrawKey, "ForceNoSysLock", 0)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.DirectDrawKey, "ForceNoSysLock", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    ''' <summary>
    ''' Same shape as ForceNoSysLockSetting, for the EmulationOnly value under the same DirectDraw
    ''' key.
    ''' </summary>
    Friend NotInheritable Class EmulationOnlySetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' A missing EmulationOnly value takes the fallback 0 and reads as False.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.DirectDrawKey, "EmulationOnly", 0)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.DirectDrawKey, "EmulationOnly", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    ''' <summary>
    ''' DisableDP2 lives under Microsoft\Direct3D below LocalMachineSoftware, so it is machine-wide
    ''' rather than per user.
    ''' </summary>
    Friend NotInheritable Class DisableDP2Setting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' The key path is spelled out again in SetValue, so both strings must change together
            ' or the read and write will address different keys.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware & "Microsoft\Direct3D", "DisableDP2", 0)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware & "Microsoft\Direct3D", "DisableDP2", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    ''' <summary>
    ''' Same 1/0 flag shape, one level deeper, under the Direct3D\Drivers subkey.
    ''' </summary>
    Friend NotInheritable Class SoftwareOnlyDriverSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean

            ' A missing SoftwareOnly value reads as False through the fallback 0.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware & "Microsoft\Direct3D\Drivers", "SoftwareOnly", 0)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware & "Microsoft\Direct3D\Drivers", "SoftwareOnly", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    ''' <summary>
    ''' cd-rom autorun
    ''' </summary>
    Friend NotInheritable Class CdromAutoRunSetting
        Inherits ValueTweak(Of Boolean)

        ''' <summary>
        ''' The fallback here is 1, unlike the usbstor setting below, so a missing Cdrom AutoRun
        ''' value reads as True.
        ''' </summary>
        Public Overrides Function ApplyOff() As Boolean
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Services\Cdrom", "AutoRun", 1)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' The flag is turned into a number by SystemHelper.BoolToInt before being written,
            ' rather than going through WriteConditionalValue like the other flags.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentControlSetRoot & "Services\Cdrom", "AutoRun", SystemHelper.BoolToInt(value), False, Nothing)
        End Sub

    End Class

    Friend NotInheritable Class UsbStorAutoRunSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Fallback 0: a missing usbstor AutoRun value reads as False, whereas a missing Cdrom
            ' one reads as True.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Services\usbstor", "AutoRun", 0)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Written the same way as the Cdrom value, through BoolToInt and
            ' WriteValueUnlessDefault with False and Nothing.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentControlSetRoot & "Services\usbstor", "AutoRun", SystemHelper.BoolToInt(value), False, Nothing)
        End Sub

    End Class

    Friend NotInheritable Class BigLbaSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' EnableBigLba sits under the Atapi driver's Parameters key; a missing value reads as
            ' False.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Services\Atapi\Parameters", "EnableBigLba", 0)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot & "Services\Atapi\Parameters", "EnableBigLba", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    ''' <summary>
    '''  toi uu card mang
    ''' </summary>
    Friend NotInheritable Class TaskOffloadSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' The explicit > 0 produces the Boolean. With the fallback 1, both a missing
            ' DisableTaskOffload value and a stored 1 read as True, and a stored 0 reads as False.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Services\Tcpip\Parameters", "DisableTaskOffload", 1) > 0
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' This is the only write in the file that passes DeleteWhenTrue; the stored pair is
            ' still 1 for True and 0 for False.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot & "Services\Tcpip\Parameters", "DisableTaskOffload", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenTrue)
        End Sub

    End Class

    ''' <summary>
    ''' tu dong bo qua kiem tra o dia
    ''' </summary>
    Friend NotInheritable Class AutoCheckTimeoutSetting
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' AutoChkTimeOut is read as an Integer, and a missing value reads as 10.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Control\Session Manager", "AutoChkTimeOut", 10)
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' The integer is written exactly as given. No range is checked here, so the caller
            ' decides which values are acceptable.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentControlSetRoot & "Control\Session Manager", "AutoChkTimeOut", value, False, Nothing)
        End Sub

    End Class

    Friend NotInheritable Class BootExecuteAutoCheckSetting
        Inherits ValueTweak(Of Boolean)

        ''' <summary>
        ''' True means that no BootExecute entry equals the plain autocheck line exactly, so the
        ''' check only recognises that one spelling.
        ''' </summary>
        Public Overrides Function ApplyOff() As Boolean
            Const Autochk4 As String = "autocheck autochk *"
            Dim empty As String() = New String() {}
            ' The fallback is an empty array, so a missing BootExecute value makes the loop run
            ' zero times and the method returns True. An entry with extra arguments or different
            ' spacing is not a match.
            For Each bootexec As String In RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Control\Session Manager", "BootExecute", empty)
                If bootexec = Autochk4 Then Return False
            Next
            Return True
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' SetValue rebuilds the whole multi-string list, so any entries other than the
            ' autocheck line are carried over in their original order.
            Dim entries As New List(Of String)
            For Each s As String In RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Control\Session Manager", "BootExecute", New String() {})
                ' Empty strings from the stored list are dropped and are not written back.
                If (s.Length > 0) Then entries.Add(s)
            Next
            'phong truong hop tren 1 dia cuong boc nhung o chuoi bao la 2 dia cuong boc
            For ii As Integer = entries.Count - 1 To 0 Step -1
                ' The loop runs from the last index down because RemoveAt shifts later items left,
                ' and a forward loop would skip the entry after each removal. Every copy is
                ' removed, not just the first.
                If (entries(ii) = "autocheck autochk *") Then
                    entries.RemoveAt(ii)
                End If
            Next
            ' When value is False, exactly one copy is appended at the end. Trace: {"autocheck
            ' autochk *", "", "autocheck autochk *", "x"} becomes {"autocheck autochk *",
            ' "autocheck autochk *", "x"} after the empty filter, then {"x"} after removal, then
            ' {"x", "autocheck autochk *"}.
            If Not value Then entries.Add("autocheck autochk *")
            ' When value is True and no other entries exist, an empty array is passed to the
            ' writer.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentControlSetRoot & "Control\Session Manager", "BootExecute", entries.ToArray(), False, Nothing)
        End Sub

    End Class

    ''' <summary>
    'bao cao boot thanh cong
    ''' </summary>
    Friend NotInheritable Class ReportBootOkSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' The read goes through Shell.RegistryHelper.GetBoolValue, while the write stores the
            ' strings "1" and "0" rather than numbers.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.WinlogonKey, "ReportBootOk")
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' DefaultValueAction.None is passed here, whereas most flags in this file pass
            ' DeleteWhenFalse.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.WinlogonKey, "ReportBootOk", "1", "0", RegistryRedirector.DefaultValueAction.None)
        End Sub

    End Class

    Friend NotInheritable Class HungAppTimeoutSetting
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' The fallback is the string "0", but the function returns Integer, so the stored text
            ' is converted to a number. A missing value reads as 0, and text that is not numeric
            ' fails in that conversion.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "HungAppTimeout", "0")
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' The integer is stored with RegistryValueKind.String, which matches the text form the
            ' read expects. For example, SetValue(5000) stores "5000", which reads back as 5000.
            RegistryRedirector.WriteValueToPath(RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "HungAppTimeout", value, RegistryValueKind.String)
        End Sub

    End Class

    Friend NotInheritable Class WaitToKillAppTimeoutSetting
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' Same text-backed integer as HungAppTimeout, under the same per-user Desktop key; a
            ' missing value reads as 0.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "WaitToKillAppTimeout", "0")
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' Stored as text, like the value above.
            RegistryRedirector.WriteValueToPath(RegistryRedirector.CurrentUserRoot & "Control Panel\Desktop", "WaitToKillAppTimeout", value, RegistryValueKind.String)
        End Sub

    End Class

    Friend NotInheritable Class WaitToKillServiceTimeoutSetting
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' This timeout lives under the machine's Control key rather than the per-user Desktop
            ' key, but it uses the same text storage and "0" fallback.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Control", "WaitToKillServiceTimeout", "0")
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' Written as RegistryValueKind.String, so the Integer round-trips through its decimal
            ' text.
            RegistryRedirector.WriteValueToPath(RegistryRedirector.CurrentControlSetRoot & "Control", "WaitToKillServiceTimeout", value, RegistryValueKind.String)
        End Sub

    End Class

    'xoa bo nho ao khi shutdown
    Friend NotInheritable Class ClearPageFileAtShutdownSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' The > 0 turns the read into a Boolean; a missing ClearPageFileAtShutdown value reads
            ' as False.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot & "Control\Session Manager\Memory Management", "ClearPageFileAtShutdown", 0) > 0
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' 1 and 0 are passed with DefaultValueAction.None rather than a delete action.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot & "Control\Session Manager\Memory Management", "ClearPageFileAtShutdown", 1, 0, RegistryRedirector.DefaultValueAction.None)
        End Sub

    End Class

    'bat auto power down sau shutdown
    Friend NotInheritable Class PowerdownAfterShutdownSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' This is the same GetBoolValue read and "1"/"0" string write as ReportBootOk, on the
            ' Winlogon key.
            Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.WinlogonKey, "PowerdownAfterShutdown")
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' Strings "1" and "0" with None, matching the ReportBootOk write.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.WinlogonKey, "PowerdownAfterShutdown", "1", "0", RegistryRedirector.DefaultValueAction.None)
        End Sub

    End Class

    Friend NotInheritable Class BackBitmapShellSetting
        Inherits ValueTweak(Of String)

        Public Overrides Function ApplyOff() As String
            ' A missing BackBitmapShell value reads as the empty string.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Internet Explorer\Toolbar", "BackBitmapShell", "")
        End Function

        Public Overrides Sub SetValue(ByVal value As String)
            ' True and "" are passed as the last two arguments, where "" is the same empty string
            ' used as the read fallback. LinksFolderName below passes False and Nothing instead.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Internet Explorer\Toolbar", "BackBitmapShell", value, True, "")
        End Sub

    End Class

    Friend NotInheritable Class LinksFolderNameSetting
        Inherits ValueTweak(Of String)

        Public Overrides Function ApplyOff() As String
            ' Read with an empty-string fallback.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Internet Explorer\Toolbar", "LinksFolderName", "")
        End Function

        Public Overrides Sub SetValue(ByVal value As String)
            ' The name is written as given, with False and Nothing.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Internet Explorer\Toolbar", "LinksFolderName", value, False, Nothing)
        End Sub

    End Class

    Friend NotInheritable Class NoToolbarCustomizeSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Explorer policy flag read through GetFlagValue with False as the fallback. The flags
            ' in this file that use GetFlagValue all pair it with a 1/0 write and DeleteWhenFalse
            ' under PolicyExplorerKey.
            Return Global.Shell.RegistryHelper.GetFlagValue(RegistryRedirector.PolicyExplorerKey, "NoToolbarCustomize", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' 1 for True and 0 for False, with DeleteWhenFalse.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoToolbarCustomize", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    Friend NotInheritable Class NoBandCustomizeSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Same policy-flag shape, for NoBandCustomize.
            Return Global.Shell.RegistryHelper.GetFlagValue(RegistryRedirector.PolicyExplorerKey, "NoBandCustomize", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoBandCustomize", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    Friend NotInheritable Class InProcServer32Setting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' True when the unnamed default value of this InProcServer32 key is empty or missing.
            ' The fallback "" is converted with ToString and tested for length 0.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware & "Classes\CLSID\{5b4dae26-b807-11d0-9815-00c04fd91972}\InProcServer32", "", "").ToString().Length = 0
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' True writes an empty string into the default value, which is exactly what ApplyOff
            ' tests for.
            If value Then
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware & "Classes\CLSID\{5b4dae26-b807-11d0-9815-00c04fd91972}\InProcServer32", "", "", False, Nothing)
            Else
                ' False restores the shell32.dll path as RegistryValueKind.ExpandString, so
                ' Windows expands %SystemRoot% when the value is read.
                RegistryRedirector.WriteValueToPath(RegistryRedirector.LocalMachineSoftware & "Classes\CLSID\{5b4dae26-b807-11d0-9815-00c04fd91972}\InProcServer32", "", "%SystemRoot%\system32\shell32.dll", RegistryValueKind.ExpandString)
            End If
        End Sub

    End Class

    Friend NotInheritable Class NoFileMenuSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Policy flag NoFileMenu, read with a False fallback.
            Return Global.Shell.RegistryHelper.GetFlagValue(RegistryRedirector.PolicyExplorerKey, "NoFileMenu", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoFileMenu", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    Friend NotInheritable Class UseSearchAsstSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' The comparison is against the exact lowercase "no", so "No" or "NO" reads as False
            ' here, unlike the case-folded check in BeepSetting. A missing value takes the
            ' fallback "yes" and reads as False.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer\CabinetState", "Use Search Asst", "yes") = "no"
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' True stores "no" and False stores "yes", with DeleteWhenFalse.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer\CabinetState", "Use Search Asst", "no", "yes", RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    Friend NotInheritable Class ClassicShellSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Policy flag ClassicShell, read with a False fallback.
            Return Global.Shell.RegistryHelper.GetFlagValue(RegistryRedirector.PolicyExplorerKey, "ClassicShell", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "ClassicShell", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    Friend NotInheritable Class NoSaveSettingsSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Policy flag NoSaveSettings, read with a False fallback.
            Return Global.Shell.RegistryHelper.GetFlagValue(RegistryRedirector.PolicyExplorerKey, "NoSaveSettings", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoSaveSettings", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    Friend NotInheritable Class ShowDriveLettersFirstSetting
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' This maps stored codes to choice indexes: stored 4 gives 1, 1 gives 2, 2 gives 3,
            ' and 0 or 3 gives 0. The Select covers stored values 0 through 4, the same figures
            ' passed to ReadIntClamped.
            Select Case RegistryRedirector.ReadIntClamped(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 0, 0, 4, False)
                Case 0, 3
                    Return 0
                Case 4
                    Return 1
                Case 1
                    Return 2
                Case 2
                    Return 3
            End Select
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' This is the inverse mapping. Choice 0 deletes the value, 1 stores 4, 2 stores 1 and
            ' 3 stores 2. For example, SetValue(3) stores 2, which ApplyOff turns back into 3. Any
            ' other value falls through every case and writes nothing.
            Select Case value
                Case 0
                    RegistryRedirector.DeleteValue(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst")
                Case 1
                    RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 4, False, Nothing)
                Case 2
                    RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 1, False, Nothing)
                Case 3
                    RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 2, False, Nothing)
            End Select
        End Sub

    End Class

    Friend NotInheritable Class ThumbnailQualitySetting
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' The read passes 90, 50 and 100 to ReadIntClamped with the per-user Explorer key.
            Return RegistryRedirector.ReadIntClamped(RegistryRedirector.ExplorerKey, "ThumbnailQuality", 90, 50, 100, False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' The integer is written unchanged; none of the figures given to ReadIntClamped are
            ' applied on write.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.ExplorerKey, "ThumbnailQuality", value, False, Nothing)
        End Sub

    End Class

    Friend NotInheritable Class ThumbnailSizeSetting
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' The read passes 96, 32 and 256 to ReadIntClamped.
            Return RegistryRedirector.ReadIntClamped(RegistryRedirector.ExplorerKey, "ThumbnailSize", 96, 32, 256, False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' Written unchanged, like ThumbnailQuality.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.ExplorerKey, "ThumbnailSize", value, False, Nothing)
        End Sub

    End Class

    Friend NotInheritable Class DisableThumbnailCacheSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' The > 0 gives the Boolean; a missing DisableThumbnailCache value reads as False.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache", 0) > 0
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' 1 or 0 is written with None, under the per-user Explorer\Advanced key.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache", 1, 0, RegistryRedirector.DefaultValueAction.None)
        End Sub

    End Class

    Friend NotInheritable Class BagMruSizeSetting
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            ' Only the Shell copy is read, with 0 as the fallback.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\Shell", "BagMRU Size", 0)
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' The same number goes to both Shell and ShellNoRoam. Only the first is read back, so
            ' a different ShellNoRoam value set elsewhere is not reflected in ApplyOff.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\Shell", "BagMRU Size", value, False, Nothing)
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\ShellNoRoam", "BagMRU Size", value, False, Nothing)
        End Sub

    End Class

    Friend NotInheritable Class ActiveWindowTrackingSetting
        Inherits ValueTweak(Of Boolean)

        Private Const GetTracking As Integer = 4096
        Private Const SetTracking As Integer = 4097

        Public Overrides Function ApplyOff() As Boolean
            ' The read comes from WinForms SystemInformation, while the write goes through the
            ' SystemParameters helper with SetTracking; no registry path is involved.
            Return System.Windows.Forms.SystemInformation.IsActiveWindowTrackingEnabled
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' The Boolean is passed straight to SetBoolParameter.
            Global.App.Imaging.SystemParameters.SetBoolParameter(ActiveWindowTrackingSetting.SetTracking, value)
        End Sub

    End Class

    Friend NotInheritable Class SystemFlagSetting
        Inherits ValueTweak(Of Boolean)

        Private Const GetZOrder As Integer = 4108
        Private Const SetZOrder As Integer = 4109

        Public Overrides Function ApplyOff() As Boolean
            ' Both the read and the write go through the SystemParameters helper, with the
            ' GetZOrder/SetZOrder pair.
            Return Global.App.Imaging.SystemParameters.QueryBoolParameter(GetZOrder)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' The Boolean is passed straight to SetBoolParameter with SetZOrder.
            Global.App.Imaging.SystemParameters.SetBoolParameter(SystemFlagSetting.SetZOrder, value)
        End Sub

    End Class

    Friend NotInheritable Class ActiveWindowTrackingDelaySetting
        Inherits ValueTweak(Of Integer)

        Private Const GetTrackingDelay As Integer = 8194
        Private Const SetTrackingDelay As Integer = 8195

        Public Overrides Function ApplyOff() As Integer
            ' The delay is read from SystemInformation.ActiveWindowTrackingDelay rather than the
            ' SystemParameters helper.
            Return System.Windows.Forms.SystemInformation.ActiveWindowTrackingDelay
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' The integer is passed to SetIntParameter with SetTrackingDelay, without any range
            ' check here.
            Global.App.Imaging.SystemParameters.SetIntParameter(ActiveWindowTrackingDelaySetting.SetTrackingDelay, value)
        End Sub

    End Class

    Friend NotInheritable Class BeepSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' CStr and ToLower make the check case-insensitive, so "No" or "NO" reads as True. A
            ' missing value takes the fallback "yes" and reads as False.
            Return CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Control Panel\Sound", "Beep", "yes")).ToLower = "no"
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' The capitalised "No" and "Yes" that are written still match on the next read,
            ' because of the lowercase comparison.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentUserRoot & "Control Panel\Sound", "Beep", "No", "Yes", RegistryRedirector.DefaultValueAction.None)
        End Sub

    End Class

    Friend NotInheritable Class NoResolveSearchSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            Return Global.Shell.RegistryHelper.GetFlagValue(RegistryRedirector.PolicyExplorerKey, "NoResolveSearch", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoResolveSearch", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    Friend NotInheritable Class WallPaperDirSetting
        Inherits ValueTweak(Of String)

        Public Overrides Function ApplyOff() As String
            ' Machine-wide WallPaperDir under CurrentVersion; a missing value reads as the empty
            ' string.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion", "WallPaperDir", "")
        End Function

        Public Overrides Sub SetValue(ByVal value As String)
            ' The directory text is written as given, with False and Nothing.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion", "WallPaperDir", value, False, Nothing)
        End Sub

    End Class

    Friend NotInheritable Class WmpTitleBarSetting
        Inherits ValueTweak(Of String)

        Public Overrides Function ApplyOff() As String
            ' Media Player TitleBar policy text, with an empty-string fallback.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Software\Policies\Microsoft\WindowsMediaPlayer", "TitleBar", "")
        End Function

        Public Overrides Sub SetValue(ByVal value As String)
            ' True and "" are passed, the same pairing used by BackBitmapShell and IeWindowTitle.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Software\Policies\Microsoft\WindowsMediaPlayer", "TitleBar", value, True, "")
        End Sub

    End Class

    Friend NotInheritable Class IeWindowTitleSetting
        Inherits ValueTweak(Of String)

        Public Overrides Function ApplyOff() As String
            ' Internet Explorer Window Title text, with an empty-string fallback.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Internet Explorer\Main", "Window Title", "")
        End Function

        Public Overrides Sub SetValue(ByVal value As String)
            ' True and "" are passed, as for the other title strings.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Internet Explorer\Main", "Window Title", value, True, "")
        End Sub

    End Class

    Friend NotInheritable Class NoPlacesBarSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' This one is read with ReadValueFromPath and > 0 under Comdlg32PolicyKey instead of
            ' GetFlagValue, but it is written with the same 1/0 DeleteWhenFalse pair.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.Comdlg32PolicyKey, "NoPlacesBar", 0) > 0
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.Comdlg32PolicyKey, "NoPlacesBar", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    Friend NotInheritable Class NoFileMruSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Same shape as NoPlacesBar, for NoFileMRU.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.Comdlg32PolicyKey, "NoFileMRU", 0) > 0
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.Comdlg32PolicyKey, "NoFileMRU", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    Friend NotInheritable Class AltColorSetting
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            Dim path As String = RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer"
            ' When AltColor is absent, ApplyOff returns 16711680 without opening the key.
            If Not Global.Shell.RegistryHelper.ValueExists(path, "AltColor") Then
                Return 16711680
            End If
            Dim color As Integer
            ' The branch is chosen by the stored value kind, because the same value may be held as
            ' binary or as a number.
            Select Case Global.Shell.RegistryHelper.OpenKeyWithAccess(path, False).GetValueKind("AltColor")
                Case RegistryValueKind.Binary
                    Dim bytes As Byte() = CType(Global.Shell.RegistryHelper.OpenKeyWithAccess(path, False).GetValue("AltColor"), Byte())
                    Try
                        ' The first three bytes are combined low byte first. For example, bytes
                        ' 16, 32, 48 give 16 + 32*256 + 48*65536 = 3153936. Any bytes after the
                        ' third are ignored.
                        color = bytes(0) Or (CInt(bytes(1)) << 8) Or (CInt(bytes(2)) << 16)
                    Catch ex As Exception
                        ' Fewer than three bytes, or a value that is not a byte array, raises
                        ' inside the Try. The exception text is shown in a message box, and 255 is
                        ' used as the colour.
                        MessageBox.Show(ex.ToString())
                        color = 255
                    End Try
                Case RegistryValueKind.DWord, RegistryValueKind.QWord
                    ' Both numeric kinds are read again through Registry.GetValue on the same path
                    ' and converted with CInt.
                    Return CInt(Registry.GetValue(path, "AltColor", Nothing))
                Case Else
                    ' Any other kind, such as a string, returns 255.
                    Return 255
            End Select
            Return color
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            ' The integer is passed to WriteValueUnlessDefault with False and Nothing.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer", "AltColor", value, False, Nothing)
        End Sub

    End Class

    Friend NotInheritable Class AltEncryptionColorSetting
        Inherits ValueTweak(Of Integer)

        Public Overrides Function ApplyOff() As Integer
            Dim path As String = RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer"
            ' When AltEncryptionColor is absent, ApplyOff returns 32832.
            If Not Global.Shell.RegistryHelper.ValueExists(path, "AltEncryptionColor") Then
                Return 32832
            End If
            Dim color As Integer
            Select Case Global.Shell.RegistryHelper.OpenKeyWithAccess(path, False).GetValueKind("AltEncryptionColor")
                Case RegistryValueKind.Binary
                    Dim bytes As Byte() = CType(Global.Shell.RegistryHelper.OpenKeyWithAccess(path, False).GetValue("AltEncryptionColor"), Byte())
                    Try
                        ' The same three-byte, low-byte-first combination as AltColor is used
                        ' here.
                        color = bytes(0) Or (CInt(bytes(1)) << 8) Or (CInt(bytes(2)) << 16)
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString())
                        ' Here the error fallback is 32832, the same figure returned for a missing
                        ' value.
                        color = 32832
                    End Try
                Case RegistryValueKind.DWord
                    ' Only DWord is accepted here, whereas AltColor also accepts QWord; a QWord
                    ' value falls to Case Else.
                    Return CInt(Registry.GetValue(path, "AltEncryptionColor", Nothing))
                Case Else
                    ' Any other kind returns 32832.
                    Return 32832
            End Select
            Return color
        End Function

        Public Overrides Sub SetValue(ByVal value As Integer)
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer", "AltEncryptionColor", value, False, Nothing)
        End Sub

    End Class

    Friend NotInheritable Class HotTrackingColorSetting
        Inherits ValueTweak(Of String)

        Public Overrides Function ApplyOff() As String
            ' The colour is kept as text, with a "0 0 128" fallback; neither method parses or
            ' checks it.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Control Panel\Colors", "HotTrackingColor", "0 0 128")
        End Function

        Public Overrides Sub SetValue(ByVal value As String)
            ' The text is written as given.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Control Panel\Colors", "HotTrackingColor", value, False, Nothing)
        End Sub

    End Class

    Friend NotInheritable Class NoDriveTypeAutoRunSetting
        Inherits ValueTweak(Of Object)

        Public Overrides Function ApplyOff() As Object
            ' The raw read result is returned as Object, with 0 as the fallback.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.PolicyExplorerKey, "NoDriveTypeAutoRun", 0)
        End Function

        Public Overrides Sub SetValue(ByVal value As Object)
            ' CInt converts Nothing to 0, which is also the figure passed as the last argument,
            ' and converts numeric text such as "145" to a number. Non-numeric text raises
            ' InvalidCastException before anything is written.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.PolicyExplorerKey, "NoDriveTypeAutoRun", CInt(value), True, 0)
        End Sub

    End Class

    Friend NotInheritable Class NoDriveAutoRunSetting
        Inherits ValueTweak(Of Object)

        Public Overrides Function ApplyOff() As Object
            ' Same Object-typed read as NoDriveTypeAutoRun, for NoDriveAutoRun.
            Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.PolicyExplorerKey, "NoDriveAutoRun", 0)
        End Function

        Public Overrides Sub SetValue(ByVal value As Object)
            ' Same CInt conversion before writing, with True and 0 as the last two arguments.
            RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.PolicyExplorerKey, "NoDriveAutoRun", CInt(value), True, 0)
        End Sub

    End Class

    Friend NotInheritable Class NoViewContextMenuSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Policy flag NoViewContextMenu, read with a False fallback.
            Return Global.Shell.RegistryHelper.GetFlagValue(RegistryRedirector.PolicyExplorerKey, "NoViewContextMenu", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoViewContextMenu", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    Friend NotInheritable Class NoManageMyComputerVerbSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Policy flag NoManageMyComputerVerb, read with a False fallback.
            Return Global.Shell.RegistryHelper.GetFlagValue(RegistryRedirector.PolicyExplorerKey, "NoManageMyComputerVerb", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoManageMyComputerVerb", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

    Friend NotInheritable Class NoPropertiesMyDocumentsSetting
        Inherits ValueTweak(Of Boolean)

        Public Overrides Function ApplyOff() As Boolean
            ' Policy flag NoPropertiesMyDocuments, read with a False fallback.
            Return Global.Shell.RegistryHelper.GetFlagValue(RegistryRedirector.PolicyExplorerKey, "NoPropertiesMyDocuments", False)
        End Function

        Public Overrides Sub SetValue(ByVal value As Boolean)
            ' 1 for True and 0 for False, with DeleteWhenFalse, like every GetFlagValue-read flag
            ' above.
            RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoPropertiesMyDocuments", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
        End Sub

    End Class

End Namespace
