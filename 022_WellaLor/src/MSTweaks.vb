' Maps individual Windows shell, Explorer and Internet Explorer settings onto Tweak subclasses,
' each with one Value property whose getter reads the current state and whose setter writes it
' back. Most classes build a key path from a RegistryHelper2 prefix field (bme, bmf, bml, p, q or
' r) plus a relative path, and hand it with a value name to RegistryHelper2.a or to
' Shell.RegistryHelper. Many on/off settings share one shape: the getter reads the value with
' False when it is absent, and the setter passes the Boolean with 1 for on and 0 for off. A few
' classes go through Windows system parameters instead of the registry. No class keeps any state
' of its own, so every read of Value queries the registry or system again. The classes inside #If
' False blocks are not compiled.
Imports Microsoft.Win32
Imports WellaLor.Tweaks

''' <summary>
''' String setting under the Internet Explorer Toolbar key. The getter passes "" as its default
''' argument, and CStr turns a Nothing result into "", so an absent value reads as an empty string.
''' </summary>
Friend NotInheritable Class ToolbarBackBitmap
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            Return CStr(RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Internet Explorer\Toolbar", "BackBitmapShell", ""))
        End Get
        Set(value As String)
            ' The trailing True and "" differ from the False, Nothing pair that most string
            ' setters here pass. Keep each class's pair as it is when editing.
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Internet Explorer\Toolbar", "BackBitmapShell", value, True, "")
        End Set
    End Property
End Class

''' <summary>
''' Same read as ToolbarBackBitmap but for LinksFolderName. Its setter passes False and Nothing
''' after the value.
''' </summary>
Friend NotInheritable Class LinksFolderName
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            Return CStr(RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Internet Explorer\Toolbar", "LinksFolderName", ""))
        End Get
        Set(value As String)
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Internet Explorer\Toolbar", "LinksFolderName", value, False, Nothing)
        End Set
    End Property
End Class

''' <summary>
''' On/off flag. GetBoolValue reads NoToolbarCustomize under the bml path and falls back to False.
''' The setter passes the Boolean with 1 for on, 0 for off and RegistryHiveKind.b. Every later
''' GetBoolValue flag on bml has this exact shape and differs only in its value name.
''' </summary>
Friend NotInheritable Class ToolbarCustomizeLock
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoToolbarCustomize", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoToolbarCustomize", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Same 1/0 flag pattern as ToolbarCustomizeLock, applied to NoBandCustomize.
''' </summary>
Friend NotInheritable Class BandCustomizeLock
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoBandCustomize", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoBandCustomize", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' On/off setting expressed through the default value of a fixed InProcServer32 key rather than
''' through a numeric flag.
''' </summary>
Friend NotInheritable Class InProcServerOverride
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' The empty value name "" selects the key's default value. The result is True when
            ' that text is empty. Because "" is also the default argument, a missing default value
            ' also reads as True.
            Return RegistryHelper2.a(RegistryHelper2.bmf & "Classes\CLSID\{5b4dae26-b807-11d0-9815-00c04fd91972}\InProcServer32", "", "").ToString().Length = 0
        End Get
        Set(value As Boolean)
            If value Then
                ' Enabling stores an empty string as the default value, which the getter then
                ' reports as True.
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\CLSID\{5b4dae26-b807-11d0-9815-00c04fd91972}\InProcServer32", "", "", False, Nothing)
            Else
                ' Disabling writes back the shell32.dll path as ExpandString. The %SystemRoot%
                ' variable is stored literally and is expanded when the value is read.
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\CLSID\{5b4dae26-b807-11d0-9815-00c04fd91972}\InProcServer32", "", "%SystemRoot%\system32\shell32.dll", RegistryValueKind.ExpandString)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Another bml 1/0 flag, applied to NoFileMenu.
''' </summary>
Friend NotInheritable Class FileMenuHidden
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoFileMenu", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoFileMenu", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Inverted text flag. The setting is on when the stored text is "no", not "yes".
''' </summary>
Friend NotInheritable Class SearchAssistant
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' True is returned only when the stored text equals "no". The "yes" default makes a
            ' missing value read as False.
            Return RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Explorer\CabinetState", "Use Search Asst", "yes") = "no"
        End Get
        Set(value As Boolean)
            ' The on text "no" comes before the off text "yes", so Value = True writes "no",
            ' matching the getter's comparison.
            RegistryHelper2.a(value, RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Explorer\CabinetState", "Use Search Asst", "no", "yes", RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' bml 1/0 flag for ClassicShell.
''' </summary>
Friend NotInheritable Class ClassicShellToggle
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "ClassicShell", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "ClassicShell", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' bml 1/0 flag for NoSaveSettings.
''' </summary>
Friend NotInheritable Class SaveSettingsDisabled
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoSaveSettings", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoSaveSettings", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Presents the stored ShowDriveLettersFirst number as an index from 0 to 3, and turns the index
''' back into a stored number on write.
''' </summary>
Friend NotInheritable Class DriveLetterOrder
    Inherits Tweak(Of Integer)

    Public Overrides Property Value As Integer
        Get
            Dim result As Integer
            ' The result is kept as Object. The comparisons below rely on late-bound numeric
            ' equality between Object and Integer.
            Dim showDriveLettersFirst As Object = RegistryHelper2.a(RegistryHelper2.bmf & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 0, 0, 4, False)
            ' Stored 0 and stored 3 both map to index 0. For example, a stored 3 reads as 0, and
            ' writing that 0 back takes the setter's index-0 branch instead of restoring 3.
            If showDriveLettersFirst = 0 OrElse showDriveLettersFirst = 3 Then
                Return 0
            ElseIf showDriveLettersFirst = 4 Then
                Return 1
            ElseIf showDriveLettersFirst = 1 Then
                Return 2
            ElseIf showDriveLettersFirst = 2 Then
                Return 3
            End If
            ' Any other stored number leaves result at its default of 0, so unknown values read
            ' the same as index 0.
            Return result
        End Get
        Set(value As Integer)
            ' This is the inverse of the getter: index 1 writes 4, 2 writes 1 and 3 writes 2.
            ' Index 0 calls RegistryHelper2.b with the value name instead of writing a number.
            ' Indexes outside 0..3 match no Case and change nothing.
            Select Case value
                Case 0
                    RegistryHelper2.b(RegistryHelper2.bmf & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst")
                Case 1
                    RegistryHelper2.a(RegistryHelper2.bmf & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 4, False, Nothing)
                Case 2
                    RegistryHelper2.a(RegistryHelper2.bmf & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 1, False, Nothing)
                Case 3
                    RegistryHelper2.a(RegistryHelper2.bmf & "Microsoft\Windows\CurrentVersion\Explorer", "ShowDriveLettersFirst", 2, False, Nothing)
            End Select
        End Set
    End Property
End Class

''' <summary>
''' Integer setting under the p path. The getter passes 90 together with 50 and 100.
''' </summary>
Friend NotInheritable Class ThumbnailQuality
    Inherits Tweak(Of Integer)

    Public Overrides Property Value As Integer
        Get
            Return CInt(RegistryHelper2.a(RegistryHelper2.p, "ThumbnailQuality", 90, 50, 100, False))
        End Get
        Set(value As Integer)
            ' The value is written as given, with no check against 50..100 here. Any limiting must
            ' happen before this setter is called.
            RegistryHelper2.a(RegistryHelper2.p, "ThumbnailQuality", value, False, Nothing)
        End Set
    End Property
End Class

''' <summary>
''' Same shape as ThumbnailQuality, with 96 passed alongside 32 and 256.
''' </summary>
Friend NotInheritable Class ThumbnailSize
    Inherits Tweak(Of Integer)

    Public Overrides Property Value As Integer
        Get
            Return CInt(RegistryHelper2.a(RegistryHelper2.p, "ThumbnailSize", 96, 32, 256, False))
        End Get
        Set(value As Integer)
            RegistryHelper2.a(RegistryHelper2.p, "ThumbnailSize", value, False, Nothing)
        End Set
    End Property
End Class

''' <summary>
''' Any stored number above 0 reads as True, and the default 0 makes a missing value read as False.
''' This flag passes RegistryHiveKind.a where the bml flags pass b.
''' </summary>
Friend NotInheritable Class ThumbnailCacheDisabled
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache", 0) > 0
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache", 1, 0, RegistryHelper2.RegistryHiveKind.a)
        End Set
    End Property
End Class

''' <summary>
''' One size kept in two places. The setter writes both the Shell and the ShellNoRoam key.
''' </summary>
Friend NotInheritable Class BagMruSize
    Inherits Tweak(Of Integer)

    Public Overrides Property Value As Integer
        Get
            ' Only the Shell copy is read, with 0 when absent. A differing ShellNoRoam value is
            ' never reported.
            Return CInt(RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Windows\Shell", "BagMRU Size", 0))
        End Get
        Set(value As Integer)
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Windows\Shell", "BagMRU Size", value, False, Nothing)
            ' The second write keeps ShellNoRoam in step with Shell. Both keys receive the same
            ' value.
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Windows\ShellNoRoam", "BagMRU Size", value, False, Nothing)
        End Set
    End Property
End Class

Partial Friend NotInheritable Class ActiveWindowTracking
    Inherits Tweak(Of Boolean)
    ''' <summary>
    ''' Parameter code passed to SetBoolParameter. Reading goes through Windows Forms
    ''' SystemInformation instead, so the two directions use different APIs.
    ''' </summary>
    Private Const b As Integer = &H1001

    Public Overrides Property Value As Boolean
        Get
            Return SystemInformation.IsActiveWindowTrackingEnabled
        End Get
        Set(value As Boolean)
            App.Imaging.SystemParameters.SetBoolParameter(b, value)
        End Set
    End Property
End Class

Partial Friend NotInheritable Class WindowTrackingOption
    Inherits Tweak(Of Boolean)
    ''' <summary>
    ''' Write code for this setting. The getter queries &amp;H100C, a different code, so reading and
    ''' writing go through separate parameter numbers.
    ''' </summary>
    Private Const b As Integer = &H100D

    Public Overrides Property Value As Boolean
        Get
            Return App.Imaging.SystemParameters.QueryBoolParameter(&H100C)
        End Get
        Set(value As Boolean)
            App.Imaging.SystemParameters.SetBoolParameter(b, value)
        End Set
    End Property
End Class

Partial Friend NotInheritable Class ActiveWindowTrackingDelay2
    Inherits Tweak(Of Integer)
    ''' <summary>
    ''' Write code for the delay. The getter reads SystemInformation.ActiveWindowTrackingDelay
    ''' instead.
    ''' </summary>
    Private Const b As Integer = &H2003

    Public Overrides Property Value As Integer
        Get
            Return SystemInformation.ActiveWindowTrackingDelay
        End Get
        Set(value As Integer)
            App.Imaging.SystemParameters.SetIntParameter(b, value)
        End Set
    End Property
End Class

''' <summary>
''' Inverted text flag on the Control Panel Sound key.
''' </summary>
Friend NotInheritable Class SystemBeep
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' Lowercasing before the comparison means "No", "no" and "NO" all read as True. A
            ' missing value falls back to "yes" and reads as False.
            Return CStr(RegistryHelper2.a(RegistryHelper2.bme & "Control Panel\Sound", "Beep", "yes")).ToLower() = "no"
        End Get
        Set(value As Boolean)
            ' Writes capitalised "No" for True and "Yes" for False. The getter's lowercase
            ' comparison still matches these, and RegistryHiveKind.a is passed here.
            RegistryHelper2.a(value, RegistryHelper2.bme & "Control Panel\Sound", "Beep", "No", "Yes", RegistryHelper2.RegistryHiveKind.a)
        End Set
    End Property
End Class

Friend NotInheritable Class ResolveSearchDisabled
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoResolveSearch", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoResolveSearch", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Plain string setting under the bmf path. A missing value reads as "".
''' </summary>
Friend NotInheritable Class WallpaperDirectory
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            Return CStr(RegistryHelper2.a(RegistryHelper2.bmf & "Microsoft\Windows\CurrentVersion", "WallPaperDir", ""))
        End Get
        Set(value As String)
            RegistryHelper2.a(RegistryHelper2.bmf & "Microsoft\Windows\CurrentVersion", "WallPaperDir", value, False, Nothing)
        End Set
    End Property
End Class

''' <summary>
''' String setting using the True, "" argument pair in its setter, like ToolbarBackBitmap.
''' </summary>
Friend NotInheritable Class MediaPlayerTitleBar
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            Return CStr(RegistryHelper2.a(RegistryHelper2.bme & "Software\Policies\Microsoft\WindowsMediaPlayer", "TitleBar", ""))
        End Get
        Set(value As String)
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Policies\Microsoft\WindowsMediaPlayer", "TitleBar", value, True, "")
        End Set
    End Property
End Class

''' <summary>
''' Same string pattern as MediaPlayerTitleBar, for the Internet Explorer Main "Window Title" value.
''' </summary>
Friend NotInheritable Class InternetExplorerWindowTitle
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            Return CStr(RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Internet Explorer\Main", "Window Title", ""))
        End Get
        Set(value As String)
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Internet Explorer\Main", "Window Title", value, True, "")
        End Set
    End Property
End Class

''' <summary>
''' Flag under the r path. Any number above 0 reads as True, with 0 used when absent, and the setter
''' stores 1 or 0.
''' </summary>
Friend NotInheritable Class PlacesBarHidden
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return RegistryHelper2.a(RegistryHelper2.r, "NoPlacesBar", 0) > 0
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.r, "NoPlacesBar", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Same shape as PlacesBarHidden, applied to NoFileMRU.
''' </summary>
Friend NotInheritable Class FileMruHidden
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return RegistryHelper2.a(RegistryHelper2.r, "NoFileMRU", 0) > 0
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.r, "NoFileMRU", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Reads a colour that may be stored either as raw bytes or as a number, and rebuilds an Integer
''' from whichever form is present.
''' </summary>
Friend NotInheritable Class AltSelectionColor
    Inherits Tweak(Of Integer)

    Public Overrides Property Value As Integer
        Get
            Dim keyPath As String = RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Explorer"
            ' When the value is absent, &HFF0000 is returned before the key is opened.
            If Not Shell.RegistryHelper.ValueExists(keyPath, "AltColor") Then
                Return &HFF0000
            End If
            Dim color As Integer
            ' The stored kind picks the decoding: a byte array, a DWORD or QWORD number, or
            ' anything else.
            Select Case Shell.RegistryHelper.OpenKeyWithAccess(keyPath, False).GetValueKind("AltColor")
                Case RegistryValueKind.Binary
                    Dim bytes As Byte() = CType(Shell.RegistryHelper.OpenKeyWithAccess(keyPath, False).GetValue("AltColor"), Byte())
                    Try
                        ' The bytes are combined little-endian, with bytes(0) as the lowest byte.
                        ' For example, {&H00, &H00, &HFF} gives &HFF0000. Only the first three
                        ' bytes are used, and a shorter array throws IndexOutOfRangeException into
                        ' the Catch.
                        color = bytes(0) Or (CInt(bytes(1)) << 8) Or (CInt(bytes(2)) << 16)
                    Catch ex As Exception
                        ' On failure the exception text is shown to the user and color becomes
                        ' 255.
                        MessageBox.Show(ex.ToString())
                        color = 255
                    End Try
                Case RegistryValueKind.DWord, RegistryValueKind.QWord
                    ' Numeric kinds go through Registry.GetValue with the full keyPath and are
                    ' then converted with CInt.
                    Return CInt(Registry.GetValue(keyPath, "AltColor", Nothing))
                Case Else
                    ' Other kinds, such as strings, return 255. This differs from the &HFF0000
                    ' used when the value is missing.
                    Return 255
            End Select
            Return color
        End Get
        Set(value As Integer)
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Explorer", "AltColor", value, False, Nothing)
        End Set
    End Property
End Class

''' <summary>
''' Same decoding as AltSelectionColor, but &amp;H8040 is the result for a missing value, a failed
''' byte read and any unlisted kind. Only DWord counts as a numeric kind, so a QWORD falls into Case
''' Else.
''' </summary>
Friend NotInheritable Class AltEncryptionColor
    Inherits Tweak(Of Integer)

    Public Overrides Property Value As Integer
        Get
            Dim keyPath As String = RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Explorer"
            If Not Shell.RegistryHelper.ValueExists(keyPath, "AltEncryptionColor") Then
                Return &H8040
            End If
            Dim color As Integer
            Select Case Shell.RegistryHelper.OpenKeyWithAccess(keyPath, False).GetValueKind("AltEncryptionColor")
                Case RegistryValueKind.Binary
                    Dim bytes As Byte() = CType(Shell.RegistryHelper.OpenKeyWithAccess(keyPath, False).GetValue("AltEncryptionColor"), Byte())
                    Try
                        ' Little-endian rebuild. For example, {&H40, &H80, &H00} gives &H8040.
                        color = bytes(0) Or (CInt(bytes(1)) << 8) Or (CInt(bytes(2)) << 16)
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString())
                        color = &H8040
                    End Try
                Case RegistryValueKind.DWord
                    Return CInt(Registry.GetValue(keyPath, "AltEncryptionColor", Nothing))
                Case Else
                    Return &H8040
            End Select
            Return color
        End Get
        Set(value As Integer)
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Explorer", "AltEncryptionColor", value, False, Nothing)
        End Set
    End Property
End Class

''' <summary>
''' The colour is kept as text, three space-separated numbers with "0 0 128" as the default. The
''' setter stores the caller's string without checking its format.
''' </summary>
Friend NotInheritable Class HotTrackingColor
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            Return CStr(RegistryHelper2.a(RegistryHelper2.bme & "Control Panel\Colors", "HotTrackingColor", "0 0 128"))
        End Get
        Set(value As String)
            RegistryHelper2.a(RegistryHelper2.bme & "Control Panel\Colors", "HotTrackingColor", value, False, Nothing)
        End Set
    End Property
End Class

''' <summary>
''' Typed as Object so the stored value passes through unconverted on read. The setter applies CInt,
''' so Nothing becomes 0 and non-numeric text throws InvalidCastException.
''' </summary>
Friend NotInheritable Class DriveTypeAutoRun
    Inherits Tweak(Of Object)

    Public Overrides Property Value As Object
        Get
            Return RegistryHelper2.a(RegistryHelper2.bml, "NoDriveTypeAutoRun", 0)
        End Get
        Set(value As Object)
            RegistryHelper2.a(RegistryHelper2.bml, "NoDriveTypeAutoRun", CInt(value), True, 0)
        End Set
    End Property
End Class

''' <summary>
''' Same Object pass-through as DriveTypeAutoRun, for NoDriveAutoRun.
''' </summary>
Friend NotInheritable Class DriveAutoRun
    Inherits Tweak(Of Object)

    Public Overrides Property Value As Object
        Get
            Return RegistryHelper2.a(RegistryHelper2.bml, "NoDriveAutoRun", 0)
        End Get
        Set(value As Object)
            RegistryHelper2.a(RegistryHelper2.bml, "NoDriveAutoRun", CInt(value), True, 0)
        End Set
    End Property
End Class

''' <summary>
''' bml 1/0 flag for NoViewContextMenu.
''' </summary>
Friend NotInheritable Class ViewContextMenuHidden
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoViewContextMenu", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoViewContextMenu", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' bml 1/0 flag for NoManageMyComputerVerb.
''' </summary>
Friend NotInheritable Class ManageComputerVerbHidden
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoManageMyComputerVerb", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoManageMyComputerVerb", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' bml 1/0 flag for NoPropertiesMyDocuments.
''' </summary>
Friend NotInheritable Class MyDocumentsPropertiesHidden
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoPropertiesMyDocuments", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoPropertiesMyDocuments", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' bml 1/0 flag for NoPropertiesRecycleBin.
''' </summary>
Friend NotInheritable Class RecycleBinPropertiesHidden
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoPropertiesRecycleBin", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoPropertiesRecycleBin", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' bml 1/0 flag for HideRunAsVerb.
''' </summary>
Friend NotInheritable Class RunAsVerbHidden
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "HideRunAsVerb", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "HideRunAsVerb", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#If False Then
''' <summary>
''' Inside #If False, so this class and the next two are not compiled. Each would read True only
''' when its handler key's default value equals its exact GUID text, and would pass that GUID and ""
''' as the on and off values.
''' </summary>
Friend NotInheritable Class SendToMenuHandler
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return RegistryHelper2.a(RegistryHelper2.bmf & "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Send To", "", "") = "{7BA4C740-9E81-11CF-99D3-00AA004AE837}"
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmf & "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Send To", "", "{7BA4C740-9E81-11CF-99D3-00AA004AE837}", "", RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class CopyToMenuHandler
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return RegistryHelper2.a(RegistryHelper2.bmf & "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Copy To", "", "") = "{C2FBB630-2971-11D1-A18C-00C04FD75D13}"
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmf & "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Copy To", "", "{C2FBB630-2971-11D1-A18C-00C04FD75D13}", "", RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class MoveToMenuHandler
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return RegistryHelper2.a(RegistryHelper2.bmf & "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Move To", "", "") = "{C2FBB631-2971-11D1-A18C-00C04FD75D13}"
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmf & "Classes\AllFilesystemObjects\shellex\ContextMenuHandlers\Move To", "", "{C2FBB631-2971-11D1-A18C-00C04FD75D13}", "", RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class
#End If

''' <summary>
''' Reads from the q path and passes True as the last argument to GetIntValue, where the
''' GetBoolValue flags pass False. The setter keeps the 1/0 pattern.
''' </summary>
Friend NotInheritable Class EncryptionContextMenu
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetIntValue(RegistryHelper2.q, "EncryptionContextMenu", True)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.q, "EncryptionContextMenu", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' One Boolean covering the shell\reg keys of three file classes at once.
''' </summary>
Friend NotInheritable Class ShellRegHandlers
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' True only when all three keys exist. If any one is missing, the setting reads False
            ' even though the others remain.
            Return _
                Shell.RegistryHelper.KeyExists(RegistryHelper2.bmf & "Classes\dllfile\shell\reg") AndAlso _
                    Shell.RegistryHelper.KeyExists(RegistryHelper2.bmf & "Classes\ocxfile\shell\reg") AndAlso _
                        Shell.RegistryHelper.KeyExists(RegistryHelper2.bmf & "Classes\.ax\shell\reg")
        End Get
        Set(value As Boolean)
            ' The same Boolean is passed for dllfile, ocxfile and .ax in turn. All three calls
            ' must take effect for the getter's AndAlso chain to read True afterwards.
            RegistryHelper2.a("dllfile", value)
            RegistryHelper2.a("ocxfile", value)
            RegistryHelper2.a(".ax", value)
        End Set
    End Property
End Class

''' <summary>
''' Adds or removes an exefile context-menu verb that starts the chosen program at high priority.
''' </summary>
Friend NotInheritable Class HighPriorityShellCommand
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' The presence of the RThp key alone decides the result. Registry key names ignore
            ' case, so the lowercase shell here matches the Shell used by the setter.
            Return Shell.RegistryHelper.KeyExists(RegistryHelper2.bmf & "Classes\exefile\shell\RThp")
        End Get
        Set(value As Boolean)
            If value Then
                ' The verb key's default value holds the menu caption. The command subkey written
                ' next holds the command line.
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\exefile\Shell\RThp", "", "Start High Priority", False, Nothing)
                ' The empty "" after start fills start's window-title argument, so the quoted %1,
                ' which the shell replaces with the chosen file, is taken as the program to run.
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\exefile\Shell\RThp\command", "", "cmd.exe /c start """" /high ""%1""", False, Nothing)
            Else
                ' Turning the verb off passes only the verb key path, the same one-argument form
                ' used by the other verb tweaks.
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\exefile\Shell\RThp")
            End If
        End Set
    End Property
End Class

''' <summary>
''' Mirror of HighPriorityShellCommand, using the RTlp key and start /low.
''' </summary>
Friend NotInheritable Class LowPriorityShellCommand
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.KeyExists(RegistryHelper2.bmf & "Classes\exefile\shell\RTlp")
        End Get
        Set(value As Boolean)
            If value Then
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\exefile\Shell\RTlp", "", "Start Low Priority", False, Nothing)
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\exefile\Shell\RTlp\command", "", "cmd.exe /c start """" /low ""%1""", False, Nothing)
            Else
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\exefile\Shell\RTlp")
            End If
        End Set
    End Property
End Class

''' <summary>
''' A 1/0 flag whose full path is written out under bmf rather than taken from bml.
''' </summary>
Friend NotInheritable Class InternetOpenWithHidden
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmf & "Microsoft\Windows\CurrentVersion\Policies\System", "NoInternetOpenWith", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmf & "Microsoft\Windows\CurrentVersion\Policies\System", "NoInternetOpenWith", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#If False Then
''' <summary>
''' Not compiled because of #If False. It would read True when either the New handler key holds the
''' GUID or a key named after that GUID exists.
''' </summary>
Friend NotInheritable Class NewMenuHandler
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return DirectCast(RegistryHelper2.a(RegistryHelper2.bmf & "Classes\Directory\Background\shellex\ContextMenuHandlers\New", "", ""), String).ToUpper() = _
                    "{D969A300-E7FF-11D0-A93B-00A0C90F2719}" OrElse _
                RegistryHelper.a(RegistryHelper2.bmf & "Classes\Directory\Background\shellex\ContextMenuHandlers\{D969A300-E7FF-11D0-A93B-00A0C90F2719}")
        End Get
        Set(value As Boolean)
            If value Then
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\Directory\Background\shellex\ContextMenuHandlers\New", "", "{D969A300-E7FF-11D0-A93B-00A0C90F2719}", False, Nothing)
            Else
                RegistryHelper2.b(RegistryHelper2.bmf & "Classes\Directory\Background\shellex\ContextMenuHandlers\New", "")
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\Directory\Background\shellex\ContextMenuHandlers\{D969A300-E7FF-11D0-A93B-00A0C90F2719}")
            End If
        End Set
    End Property
End Class
#End If

''' <summary>
''' Folder context-menu verb. The key's presence is the setting's state.
''' </summary>
Friend NotInheritable Class CommandPromptShellVerb
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.KeyExists(RegistryHelper2.bmf & "Classes\Folder\shell\CMD")
        End Get
        Set(value As Boolean)
            If value Then
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\Folder\shell\CMD", "", "Command Prompt", False, Nothing)
                ' With /k the console stays open after running cd to the folder the shell passes
                ' as %1.
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\Folder\shell\CMD\command", "", "cmd.exe /k cd ""%1""", False, Nothing)
            Else
                RegistryHelper2.a(RegistryHelper2.bmf & "Classes\Folder\shell\CMD")
            End If
        End Set
    End Property
End Class

#If False Then
''' <summary>
''' Not compiled because of #If False. It would read a string value with several numeric arguments
''' and write it back as RegistryValueKind.String.
''' </summary>
Friend NotInheritable Class MenuShowDelay
    Inherits Tweak(Of Integer)

    Public Overrides Property Value As Integer
        Get
            Return CInt(RegistryHelper2.a(RegistryHelper2.bme & "Control Panel\Desktop", "MenuShowDelay", "400", 0, 65535, 65535))
        End Get
        Set(value As Integer)
            RegistryHelper2.a(RegistryHelper2.bme & "Control Panel\Desktop", "MenuShowDelay", value, RegistryValueKind.String)
        End Set
    End Property
End Class
#End If

''' <summary>
''' bml 1/0 flag for NoSimpleStartMenu.
''' </summary>
Friend NotInheritable Class SimpleStartMenuHidden
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoSimpleStartMenu", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoSimpleStartMenu", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class
