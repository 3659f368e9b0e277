' Each class wraps one Windows registry setting, or a pair of related values, as a typed `Tweak`
' whose `Value` property does the reading and writing. Getters read through `Shell.RegistryHelper`
' or `RegistryHelper2` and pass a value to use when nothing usable is stored; setters write back
' through `RegistryHelper2`. Most classes are Boolean Explorer policies under
' `PoliciesExplorerKey`, written as DWORDs with 1 and 0 passed as the on and off values. The rest
' convert between forms: text stored as a scaled negative number, a byte array checked together
' with a flag, a position in a lookup table, or plain strings. Classes share no state; those with
' constructors set their metadata and then call `Initialize`.
Imports Microsoft.Win32
Imports WellaLor.Tweaks

#Region "Start Menu Tweaks"
''' <summary>
''' Template for every policy class down to `MemCheckBoxInRunDialogPolicy`: the getter reads the
''' named value under `PoliciesExplorerKey` as a Boolean, and the setter hands the Boolean to
''' `WriteDwordValue` with 1 and 0 as the stored values and a DWORD kind. Only the value name
''' differs from class to class, so adding a policy means copying this shape and changing the name
''' in both accessors.
''' </summary>
Friend NotInheritable Class NoChangeStartMenuPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            ' The third argument, False, is the result used when the policy value is missing, so
            ' an unconfigured machine reads as "not restricted".
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoChangeStartMenu", False)
        End Get
        Set(ByVal value As Boolean)
            ' The getter and setter must use the same value name. If they differ, writing and
            ' re-reading the property would look at two different registry values.
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoChangeStartMenu", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoUserNameInStartMenuPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoUserNameInStartMenu", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoUserNameInStartMenu", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoStartMenuMoreProgramsPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoStartMenuMorePrograms", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoStartMenuMorePrograms", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

#If False Then
Friend NotInheritable Class StartMenuLogoffPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return RegistryHelper.ReadDwordBoolean(RegistryHelper2.PoliciesExplorerKey, "StartMenuLogoff", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "StartMenuLogoff", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class
#End If

Friend NotInheritable Class NoClosePolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoClose", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoClose", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoSmHelpPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            ' Unlike the classes above, this read passes no fallback argument, so an absent value
            ' yields whatever default `GetBoolValue` applies on its own. `NoFind`, `NoRun` and the
            ' other calls without a third argument behave the same way.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoSMHelp")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoSMHelp", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoFindPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoFind")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoFind", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoRunPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoRun")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoRun", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

''' <summary>
''' From here the pinned-list, most-used-list and common-groups policies pass an explicit False
''' again, so a missing value reads as off.
''' </summary>
Friend NotInheritable Class NoStartMenuPinnedListPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoStartMenuPinnedList", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoStartMenuPinnedList", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoStartMenuMfuProgramsListPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoStartMenuMFUprogramsList", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoStartMenuMFUprogramsList", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoCommonGroupsPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoCommonGroups", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoCommonGroups", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoStartMenuSubFoldersPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoStartMenuSubFolders", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoStartMenuSubFolders", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoSmMyDocsPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoSMMyDocs")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoSMMyDocs", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoSmMyPicturesPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoSMMyPictures")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoSMMyPictures", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoStartMenuMyMusicPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoStartMenuMyMusic")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoStartMenuMyMusic", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoRecentDocsMenuPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoRecentDocsMenu", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoRecentDocsMenu", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoFavoritesMenuPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoFavoritesMenu")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoFavoritesMenu", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

''' <summary>
''' Unlike the policy classes, this one works on a value under `HideDesktopIconsKey` whose name is a
''' CLSID string rather than a policy name.
''' </summary>
Friend NotInheritable Class MyComputerIconVisibilityPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            ' With Option Strict off, the helper's result is compared to 1 directly. A missing
            ' value falls back to 0 and reads False, and any stored number other than 1, such as
            ' 2, also reads False.
            Return RegistryHelper2.ReadValue(RegistryHelper2.HideDesktopIconsKey, "{20D04FE0-3AEA-1069-A2D8-08002B30309D}", 0) _
            = 1
        End Get
        Set(ByVal value As Boolean)
            ' This uses a different `WriteDwordValue` overload from the policy classes, passing
            ' only 1 and True after the value name instead of the 1, 0 and DWORD-kind triple.
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.HideDesktopIconsKey, "{20D04FE0-3AEA-1069-A2D8-08002B30309D}", _
            1, True)
        End Set
    End Property
End Class


Friend NotInheritable Class NoStartMenuNetworkPlacesPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoStartMenuNetworkPlaces")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoStartMenuNetworkPlaces", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoSmConfigureProgramsPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoSMConfigurePrograms")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoSMConfigurePrograms", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoNetworkConnectionsPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoNetworkConnections")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoNetworkConnections", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoSetFoldersPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoSetFolders")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoSetFolders", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class MemCheckBoxInRunDialogPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "MemCheckBoxInRunDlg")
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "MemCheckBoxInRunDlg", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

#End Region

#Region "Taskbar System Tray Tweaks"
''' <summary>
''' Not a policy: this reads and writes a per-user Explorer Advanced setting, built by appending the
''' subkey path to `CurrentUserKey`.
''' </summary>
Friend NotInheritable Class BalloonTipsEnabledSetting : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            ' The fallback here is True, the reverse of the policy classes, so a user with no
            ' stored value is reported as having balloon tips enabled.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "EnableBalloonTips", True)
        End Get
        Set(ByVal value As Boolean)
            ' `BoolToInt` turns the Boolean into a number before the write, and the setter goes
            ' through `WriteValue` rather than `WriteDwordValue`.
            RegistryHelper2.WriteValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "EnableBalloonTips", App.SystemHelper.BoolToInt(value), False, Nothing)
        End Set
    End Property
End Class

Friend NotInheritable Class NoToolbarsOnTaskbarPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoToolbarsOnTaskbar", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoToolbarsOnTaskbar", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoTrayItemsDisplayPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoTrayItemsDisplay", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoTrayItemsDisplay", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class


''' <summary>
''' Same policy template as the Start menu group, only under a taskbar value name.
''' </summary>
Friend NotInheritable Class LockTaskbarPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "LockTaskbar", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "LockTaskbar", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoTrayContextMenuPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoTrayContextMenu", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoTrayContextMenu", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class HideClockPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "HideClock", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "HideClock", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

Friend NotInheritable Class NoLowDiskSpaceChecksPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoLowDiskSpaceChecks", False)
        End Get
        Set(ByVal value As Boolean)
            ' The argument list is split over two lines, but the call and its arguments match the
            ' other policy setters.
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoLowDiskSpaceChecks", _
            1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class
#End Region

#Region "Other System Tweaks"
''' <summary>
''' Exposes `MinWidth` as a plain positive number, while the registry holds a negative multiple of
''' 15 as text.
''' </summary>
Friend NotInheritable Class WindowMinWidthSetting : Inherits Tweak(Of Integer)
    Public Overrides Property Value() As Integer
        Get
            ' The stored string is parsed with `CInt`, made positive with `Math.Abs`, and then
            ' divided by 15 using integer division. For example, the fallback "-2310" becomes 2310
            ' \ 15 = 154. A stored value that is not a number makes `CInt` throw
            ' `InvalidCastException`.
            Return Math.Abs(CInt(RegistryHelper2.ReadValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop\WindowMetrics", _
            "MinWidth", "-2310"))) \ 15
        End Get
        Set(ByVal value As Integer)
            ' This reverses the getter: 154 is written as -154 * 15 = -2310, stored as a String
            ' kind. Because the getter truncates, a stored -2320 reads as 154 and is written back
            ' as -2310, so a round trip can change the value by less than 15.
            RegistryHelper2.WriteValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop\WindowMetrics", "MinWidth", _
            -value * 15, RegistryValueKind.String)
        End Set
    End Property
End Class

''' <summary>
''' The three format classes below share the `Control Panel\International` key. Each differs only in
''' its value name and in the pattern string passed as the default.
''' </summary>
Friend NotInheritable Class ShortDateFormatSetting : Inherits Tweak(Of String)
    Public Overrides Property Value() As String
        Get
            ' "M/d/yyyy" is the value handed back when `sShortDate` is missing. `CStr` then turns
            ' the helper's Object result into the String this tweak exposes.
            Return CStr(RegistryHelper2.ReadValue(RegistryHelper2.CurrentUserKey & "Control Panel\International", _
            "sShortDate", "M/d/yyyy"))
        End Get
        Set(ByVal value As String)
            ' The format string is written as given, with no check that it is a valid date
            ' pattern.
            RegistryHelper2.WriteValue(RegistryHelper2.CurrentUserKey & "Control Panel\International", "sShortDate", value, False, Nothing)
        End Set
    End Property
End Class

Friend NotInheritable Class LongDateFormatSetting : Inherits Tweak(Of String)
    Public Overrides Property Value() As String
        Get
            ' Same read as the short date, with "dddd, MMMM dd, yyyy" passed as the default for
            ' `sLongDate`.
            Return CStr(RegistryHelper2.ReadValue(RegistryHelper2.CurrentUserKey & "Control Panel\International", _
            "sLongDate", "dddd, MMMM dd, yyyy"))
        End Get
        Set(ByVal value As String)
            RegistryHelper2.WriteValue(RegistryHelper2.CurrentUserKey & "Control Panel\International", "sLongDate", value, False, Nothing)
        End Set
    End Property
End Class

Friend NotInheritable Class TimeFormatSetting : Inherits Tweak(Of String)
    Public Overrides Property Value() As String
        Get
            ' "h:mm:ss tt" is the default passed for `sTimeFormat` when nothing is stored.
            Return CStr(RegistryHelper2.ReadValue(RegistryHelper2.CurrentUserKey & "Control Panel\International", _
            "sTimeFormat", "h:mm:ss tt"))
        End Get
        Set(ByVal value As String)
            RegistryHelper2.WriteValue(RegistryHelper2.CurrentUserKey & "Control Panel\International", "sTimeFormat", value, False, Nothing)
        End Set
    End Property
End Class
#End Region

#Region "Desktop"

''' <summary>
''' Same policy template, applied to the `NoDesktop` value.
''' </summary>
Friend NotInheritable Class NoDesktopPolicy : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.PoliciesExplorerKey, "NoDesktop", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.PoliciesExplorerKey, "NoDesktop", _
            1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

''' <summary>
''' A per-user Desktop setting stored as a number but exposed as a Boolean.
''' </summary>
Friend NotInheritable Class DesktopWallpaperPaintSetting : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            ' Only a stored 1 counts as on. A missing value falls back to 0, and any other number
            ' reads as False.
            Return Shell.RegistryHelper.GetIntValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "PaintDesktopVersion", 0) _
            = 1
        End Get
        Set(ByVal value As Boolean)
            ' The setter writes with the policy-style arguments (1, 0, DWORD) but under the
            ' per-user Desktop key instead of `PoliciesExplorerKey`.
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", _
            "PaintDesktopVersion", 1, 0, RegistryHelper2.RegistryHiveKind.DWord)
        End Set
    End Property
End Class

#End Region

#Region "Shortcuts And File Extensions"

#If False Then
Friend NotInheritable Class ShortcutArrowSetting : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            Dim Val() As Byte = RegistryHelper2.ReadValue(RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer", "link", lnkArrow)
            For i As Integer = 0 To Val.Length - 1
                If Val(i) <> 0 Then Return False
            Next
            Return True

        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.CurrentUserKey & "Software\Microsoft\Windows\CurrentVersion\Explorer", "link", Me.OnBinValue, lnkArrow, RegistryHelper2.RegistryHiveKind.Binary)
        End Set
    End Property
End Class
#End If

''' <summary>
''' The Boolean is inverted relative to the registry: the tweak is True when the `IsShortcut` value
''' is absent under the machine-wide `lnkfile` class key.
''' </summary>
Friend NotInheritable Class LnkFileIsShortcutSetting : Inherits Tweak(Of Boolean)
    Public Overrides Property Value() As Boolean
        Get
            ' Only whether the value exists matters here; its content is never read.
            Return Not Shell.RegistryHelper.ValueExists(RegistryHelper2.LocalMachineSoftwareKey & "Classes\lnkfile", "IsShortcut")
        End Get
        Set(ByVal value As Boolean)
            ' This overload receives the Boolean, an empty string and False in place of the 1 and
            ' 0 used by the policy classes.
            RegistryHelper2.WriteDwordValue(value, RegistryHelper2.LocalMachineSoftwareKey & "Classes\lnkfile", "IsShortcut", "", False)
        End Set
    End Property
End Class

''' <summary>
''' On and off are each defined by a pair of values under one ShellFolder key: a four-byte
''' `Attributes` array plus a `CallForAttributes` number. Both must match for the getter to report
''' True.
''' </summary>
Friend NotInheritable Class ShellFolderAttributesSetting : Inherits Tweak(Of Boolean)
    ''' <summary>
    ''' Two fixed four-byte arrays. `OnBinValue` is what the getter compares against and what the
    ''' setter writes for True; `lnkAttrDosName` is written for False.
    ''' </summary>
    Private ReadOnly lnkAttrDosName As Byte() = {53, 4, 0, 32}, OnBinValue As Byte() = {48, 1, 0, 36}
    Public Overrides Property Value() As Boolean
        Get
            ' `ReadValue` is given Nothing as the default, so a missing `Attributes` value comes
            ' back as Nothing and is caught by the check below before `SequenceEqual` could be
            ' called on it.
            Dim attr() As Byte = RegistryHelper2.ReadValue(RegistryHelper2.LocalMachineSoftwareKey & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "Attributes", Nothing)
            ' True requires the stored bytes to match `OnBinValue` element by element, and
            ' `CallForAttributes` to read 0. A missing flag also falls back to 0 and passes. Any
            ' other byte array, or a flag of 64, reads False.
            If attr Is Nothing Then
                Return False
            Else : Return attr.SequenceEqual(Me.OnBinValue) AndAlso RegistryHelper2.ReadValue(RegistryHelper2.LocalMachineSoftwareKey & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", _
                "CallForAttributes", 0) = 0
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Both values are written every time, so the pair the getter checks stays consistent.
            ' Writing only `Attributes` would leave the result depending on whatever
            ' `CallForAttributes` already held.
            If value Then
                ' The True branch writes exactly the two values the getter tests for:
                ' `OnBinValue`, and 0 for `CallForAttributes`.
                RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "Attributes", Me.OnBinValue, False, Nothing)
                RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "CallForAttributes", 0, False, Nothing)
            Else
                ' The False branch writes the other byte array and 64 for the flag. Either one
                ' alone is enough to make the getter read False.
                RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "Attributes", lnkAttrDosName, False, Nothing)
                RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "CallForAttributes", 64, False, Nothing)
            End If
        End Set
    End Property
End Class

''' <summary>
''' The UI deals in positions 0 to 29, while the registry stores the number found at that position
''' in the table below.
''' </summary>
Friend NotInheritable Class ShellSortOrderIndexSetting : Inherits Tweak(Of Integer)
    ''' <summary>
    ''' There are 30 entries, and their order defines the mapping. Position 1 holds 10, so choosing
    ''' index 1 stores 10, and a stored 10 reads back as 1. Reordering or removing entries changes
    ''' what existing registry values mean.
    ''' </summary>
    Private ReadOnly RegFileExtSortOrderList As Integer() = {0, 10, 1, 2, 3, 4, 5, 6, 7, 9, 24, 25, 26, 14, 15, 16, 17, 27, 28, 18, 19, 20, 21, 22, 8, 11, 23, 29, 12, 13}
    Public Overrides Property Value() As Integer
        Get
            ' The stored number is looked up in the table. If `SortOrderIndex` is missing, the
            ' default 72 is passed in, and 72 is not in the table, so `IndexOf` returns -1.
            Dim Index As Integer = Array.IndexOf(RegFileExtSortOrderList, RegistryHelper2.ReadValue(RegistryHelper2.LocalMachineSoftwareKey & "Classes\CLSID\{450D8FBA-AD25-11D0-98A8-0800361B1103}", "SortOrderIndex", 72))
            ' Any stored number not found in the table, including the 72 fallback, is reported as
            ' position 0.
            If Index > -1 Then Return Index
            Return 0
        End Get
        Set(ByVal value As Integer)
            ' `value` is used directly as an array index, so it must lie between 0 and 29.
            ' Anything outside that range throws `IndexOutOfRangeException` before anything is
            ' written.
            RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Classes\CLSID\{450D8FBA-AD25-11D0-98A8-0800361B1103}", "SortOrderIndex", RegFileExtSortOrderList(value), False, Nothing)
        End Set
    End Property
End Class
#End Region

#Region "Icons And Colorization"
''' <summary>
''' One of the classes with a constructor. It fills in its metadata and then reads and writes the
''' machine-wide `Max Cached Icons` value.
''' </summary>
Friend NotInheritable Class MaxCachedIconsSetting : Inherits Tweak(Of Integer)
    ''' <summary>
    ''' Each property is assigned before `Initialize` runs at the end, so whatever `Initialize` does
    ''' sees this class's settings rather than unset ones.
    ''' </summary>
    Public Sub New()
        SettingName = "MaxCachedIcons"
        Description = ""
        Scope = RegistryScope.LocalMachine
        Target = RegistryTarget.Registry
        Action = ActionKind.IconCache
        RequiresRestart = False
        RequiresLogoff = False
        DefaultText = ""
        ' `Initialize` must stay the last statement, after all the assignments above.
        Initialize()
    End Sub
    Public Overrides Property Value() As Integer
        Get
            ' Read as an integer with 0 as the default, so a missing value reports 0.
            Return Shell.RegistryHelper.GetIntValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\Explorer", "Max Cached Icons", 0)
        End Get
        Set(ByVal value As Integer)
            ' The number is written with a String registry kind, even though the getter reads it
            ' back as an integer.
            RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\Explorer", "Max Cached Icons", value, RegistryValueKind.String)
        End Set
    End Property
End Class

''' <summary>
''' The same shape as `MaxCachedIcons`, but under the per-user `WindowMetrics` key.
''' </summary>
Friend NotInheritable Class ShellIconSizeSetting : Inherits Tweak(Of Integer)
    Public Overrides Property Value() As Integer
        Get
            ' 32 is the size reported when no `Shell Icon Size` value is stored.
            Return Shell.RegistryHelper.GetIntValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop\WindowMetrics", "Shell Icon Size", 32)
        End Get
        Set(ByVal value As Integer)
            ' Stored as a String kind, in the same way as `MinWidth` and `Max Cached Icons`.
            RegistryHelper2.WriteValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop\WindowMetrics", "Shell Icon Size", value, RegistryValueKind.String)
        End Set
    End Property
End Class

''' <summary>
''' The four colorization classes below differ only in the value name under `DwmKey`. Each reads
''' with the arguments -1, 0, 255 and -1, and writes with True and -1.
''' </summary>
Friend NotInheritable Class ColorizationAlphaSetting : Inherits Tweak(Of Integer)
    Public Overrides Property Value() As Integer
        Get
            ' `CInt` converts the helper's Object result to Integer, so a stored value that is not
            ' numeric throws `InvalidCastException` here.
            Return CInt(RegistryHelper2.ReadValue(RegistryHelper2.DwmKey, "DefaultColorizationColorAlpha", -1, 0, 255, -1))
        End Get
        Set(ByVal value As Integer)
            ' `WriteValue` receives the integer unchanged. This class does not itself limit it to
            ' 0 to 255.
            RegistryHelper2.WriteValue(RegistryHelper2.DwmKey, "DefaultColorizationColorAlpha", value, True, -1)
        End Set
    End Property
End Class

''' <summary>
''' Same read and write as the alpha class, for the red channel value.
''' </summary>
Friend NotInheritable Class ColorizationRedSetting : Inherits Tweak(Of Integer)
    Public Overrides Property Value() As Integer
        Get
            Return CInt(RegistryHelper2.ReadValue(RegistryHelper2.DwmKey, "DefaultColorizationColorRed", -1, 0, 255, -1))
        End Get
        Set(ByVal value As Integer)
            RegistryHelper2.WriteValue(RegistryHelper2.DwmKey, "DefaultColorizationColorRed", value, True, -1)
        End Set
    End Property
End Class

''' <summary>
''' Same read and write as the alpha class, for the green channel value.
''' </summary>
Friend NotInheritable Class ColorizationGreenSetting : Inherits Tweak(Of Integer)
    Public Overrides Property Value() As Integer
        Get
            Return CInt(RegistryHelper2.ReadValue(RegistryHelper2.DwmKey, "DefaultColorizationColorGreen", -1, 0, 255, -1))
        End Get
        Set(ByVal value As Integer)
            RegistryHelper2.WriteValue(RegistryHelper2.DwmKey, "DefaultColorizationColorGreen", value, True, -1)
        End Set
    End Property
End Class

''' <summary>
''' Same read and write as the alpha class, for the blue channel value.
''' </summary>
Friend NotInheritable Class ColorizationBlueSetting : Inherits Tweak(Of Integer)
    Public Overrides Property Value() As Integer
        Get
            Return CInt(RegistryHelper2.ReadValue(RegistryHelper2.DwmKey, "DefaultColorizationColorBlue", -1, 0, 255, -1))
        End Get
        Set(ByVal value As Integer)
            RegistryHelper2.WriteValue(RegistryHelper2.DwmKey, "DefaultColorizationColorBlue", value, True, -1)
        End Set
    End Property
End Class
#End Region

#Region "System Information (OEM Information)"
''' <summary>
''' The first of three registration classes under the Windows NT `CurrentVersion` key. Their
''' constructors set `CanRevert` to False, which the OEM classes further down do not set.
''' </summary>
Friend NotInheritable Class RegisteredOwnerSetting : Inherits Tweak(Of String)
    Public Sub New()
        SettingName = "RegisteredOwner"
        Description = ""
        Scope = RegistryScope.LocalMachine
        Target = RegistryTarget.Registry
        Action = ActionKind.Registration
        RequiresRestart = False
        RequiresLogoff = False
        ' Of the constructors in this file, only the three registration classes assign
        ' `CanRevert`.
        CanRevert = False
        DefaultText = ""
        Initialize()
    End Sub
    Public Overrides Property Value() As String
        Get
            ' An empty string is the default passed, so a missing `RegisteredOwner` and an empty
            ' one cannot be told apart.
            Return CStr(RegistryHelper2.ReadValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows NT\CurrentVersion", "RegisteredOwner", ""))
        End Get
        Set(ByVal value As String)
            ' The string is written as given, through the same `WriteValue` overload (False,
            ' Nothing) that the date and format setters use.
            RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows NT\CurrentVersion", "RegisteredOwner", value, False, Nothing)
        End Set
    End Property
End Class

Friend NotInheritable Class RegisteredOrganizationSetting : Inherits Tweak(Of String)
    Public Sub New()
        SettingName = "RegisteredOrganization"
        Description = ""
        Scope = RegistryScope.LocalMachine
        Target = RegistryTarget.Registry
        Action = ActionKind.Registration
        RequiresRestart = False
        RequiresLogoff = False
        CanRevert = False
        DefaultText = ""
        Initialize()
    End Sub
    Public Overrides Property Value() As String
        Get
            ' Same read as `RegisteredOwner`, for the `RegisteredOrganization` value, with "" as
            ' the default.
            Return CStr(RegistryHelper2.ReadValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows NT\CurrentVersion", "RegisteredOrganization", ""))
        End Get
        Set(ByVal value As String)
            RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows NT\CurrentVersion", "RegisteredOrganization", value, False, Nothing)
        End Set
    End Property
End Class

''' <summary>
''' Follows the registration pattern, including `CanRevert` set to False, for the `ProductId` value.
''' </summary>
Friend NotInheritable Class ProductIdSetting : Inherits Tweak(Of String)
    Public Sub New()
        SettingName = "ProductId"
        Description = ""
        Scope = RegistryScope.LocalMachine
        Target = RegistryTarget.Registry
        Action = ActionKind.Registration
        RequiresRestart = False
        RequiresLogoff = False
        CanRevert = False
        DefaultText = ""
        Initialize()
    End Sub
    Public Overrides Property Value() As String
        Get
            ' Read through `CStr` with "" as the default, like the two registration classes above.
            Return CStr(RegistryHelper2.ReadValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows NT\CurrentVersion", "ProductId", ""))
        End Get
        Set(ByVal value As String)
            RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows NT\CurrentVersion", "ProductId", value, False, Nothing)
        End Set
    End Property
End Class

''' <summary>
''' The first of five OEM classes that share the `OEMInformation` key. Each has the same constructor
''' shape with `Action` set to `ActionKind.OemInfo`, and each differs only in its value name.
''' </summary>
Friend NotInheritable Class OemManufacturerSetting : Inherits Tweak(Of String)
    Public Sub New()
        ' `SettingName` is set independently of the registry value name this class reads, which is
        ' `Manufacturer`.
        SettingName = "OEMManufacture"
        Description = ""
        Scope = RegistryScope.LocalMachine
        Target = RegistryTarget.Registry
        Action = ActionKind.OemInfo
        RequiresRestart = False
        RequiresLogoff = False
        DefaultText = ""
        Initialize()
    End Sub
    Public Overrides Property Value() As String
        Get
            ' A missing `Manufacturer` value reads as an empty string.
            Return CStr(RegistryHelper2.ReadValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OEMInformation", "Manufacturer", ""))
        End Get
        Set(ByVal value As String)
            ' The OEM setters call a different `WriteValue` overload, passing an empty string as
            ' the last argument instead of False and Nothing.
            RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OEMInformation", "Manufacturer", value, "")
        End Set
    End Property
End Class

Friend NotInheritable Class OemModelSetting : Inherits Tweak(Of String)
    Public Sub New()
        SettingName = "OEMModel"
        Description = ""
        Scope = RegistryScope.LocalMachine
        Target = RegistryTarget.Registry
        Action = ActionKind.OemInfo
        RequiresRestart = False
        RequiresLogoff = False
        DefaultText = ""
        Initialize()
    End Sub
    Public Overrides Property Value() As String
        Get
            ' Same read as the manufacturer class, for the `Model` value.
            Return CStr(RegistryHelper2.ReadValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OEMInformation", "Model", ""))
        End Get
        Set(ByVal value As String)
            RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OEMInformation", "Model", value, "")
        End Set
    End Property
End Class

Friend NotInheritable Class OemSupportUrlSetting : Inherits Tweak(Of String)
    Public Sub New()
        SettingName = "OEMSupportURL"
        Description = ""
        Scope = RegistryScope.LocalMachine
        Target = RegistryTarget.Registry
        Action = ActionKind.OemInfo
        RequiresRestart = False
        RequiresLogoff = False
        DefaultText = ""
        Initialize()
    End Sub
    Public Overrides Property Value() As String
        Get
            ' Reads `SupportURL`, with "" returned when it is absent.
            Return CStr(RegistryHelper2.ReadValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OEMInformation", "SupportURL", ""))
        End Get
        Set(ByVal value As String)
            RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OEMInformation", "SupportURL", value, "")
        End Set
    End Property
End Class

Friend NotInheritable Class OemSupportHoursSetting : Inherits Tweak(Of String)
    Public Sub New()
        SettingName = "OEMSupportHours"
        Description = ""
        Scope = RegistryScope.LocalMachine
        Target = RegistryTarget.Registry
        Action = ActionKind.OemInfo
        RequiresRestart = False
        RequiresLogoff = False
        DefaultText = ""
        Initialize()
    End Sub
    Public Overrides Property Value() As String
        Get
            ' Reads `SupportHours`, with "" returned when it is absent.
            Return CStr(RegistryHelper2.ReadValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OEMInformation", "SupportHours", ""))
        End Get
        Set(ByVal value As String)
            RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OEMInformation", "SupportHours", value, "")
        End Set
    End Property
End Class

Friend NotInheritable Class OemSupportPhoneSetting : Inherits Tweak(Of String)
    Public Sub New()
        SettingName = "OEMSupportPhone"
        Description = ""
        Scope = RegistryScope.LocalMachine
        Target = RegistryTarget.Registry
        Action = ActionKind.OemInfo
        RequiresRestart = False
        RequiresLogoff = False
        DefaultText = ""
        Initialize()
    End Sub
    Public Overrides Property Value() As String
        Get
            ' Reads `SupportPhone`, with "" returned when it is absent.
            Return CStr(RegistryHelper2.ReadValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OEMInformation", "SupportPhone", ""))
        End Get
        Set(ByVal value As String)
            ' Written with the same overload and empty final argument as the other four OEM
            ' setters.
            RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OEMInformation", "SupportPhone", value, "")
        End Set
    End Property
End Class


#End Region
