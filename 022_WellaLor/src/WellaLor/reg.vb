' Reads and writes the app's own preferences and a set of system and per-user settings, each
' exposed as a property that maps a registry value to a Boolean, Integer or String. App
' preferences live under the fixed path in key, while the other paths are built by joining
' prefixes from MD with a subkey. Getters pass a fallback to MD.getvalue and compare or convert
' the result, and setters write through Registry.SetValue. For many toggles the off state deletes
' the value or key instead of writing zero, and the getter's fallback decides what that absence
' reads as. A few read-only helpers turn raw values into positions in the constant tables near the
' end of the module, and these tables are the only other module-level state the properties use.
Namespace WellaLor
Partial Public Module Reg
    ''' <summary>
    ''' Full path for the app's own settings (bg, animate, sound, language, cpuname).
    ''' Registry.SetValue needs the root hive name at the start of the path, so the path starts with
    ''' HKEY_CURRENT_USER.
    ''' </summary>
    Private key As String = "HKEY_CURRENT_USER\Software\SampleVendor\WellaLor"

#Region "Load Reg"
    Public ReadOnly Property isadmin As Boolean
        Get
            Try
                ' Not binds looser than Is, so this is Not (result Is Nothing). Any exception from
                ' the call is caught below and reported as False instead of being passed on.
                Return Not MD.openkey("HKEY_LOCAL_MACHINE\SYSTEM") Is Nothing
            Catch
                Return False
            End Try
        End Get
    End Property

#End Region
#Region "General"
    Public Property bg As String
        Get
            Return MD.getvalue(key, "BG", "default")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(key, "BG", value)
        End Set
    End Property
    Public Property animate As Boolean
        Get
            ' Registry.SetValue stores a Boolean as the string "True" or "False", so the getter
            ' converts a string back to Boolean. The fallback "True" makes a missing value read as
            ' on.
            Return MD.getvalue(key, "animate", "True")
        End Get
        Set(value As Boolean)
            Microsoft.Win32.Registry.SetValue(key, "animate", value)
        End Set
    End Property
    Public Property sound As Boolean
        Get
            Return MD.getvalue(key, "sound", "True")
        End Get
        Set(value As Boolean)
            Microsoft.Win32.Registry.SetValue(key, "sound", value)
        End Set
    End Property
    Public Property language As String
        Get
            Return MD.getvalue(key, "Language", "Việt Nam")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(key, "Language", value)
        End Set
    End Property
#End Region
#Region "Option"
    ''' <summary>
    ''' Reads True in two cases: the AeDebug key does not exist, or its Auto value is the string
    ''' "0". Setting True deletes the whole key, so the first check then applies.
    ''' </summary>
    Public Property aed() As Boolean
        Get
            If MD.openkey(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\AeDebug") Is Nothing Then Return True
            Return (MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "1") = "0")
        End Get
        Set(value As Boolean)
            If value Then
                MD.delkeytree(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\AeDebug") 'delete key
            Else
                ' The off state writes Auto as the string "1", which the getter compares as "1" <>
                ' "0" and so reads back as False.
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "1")
            End If
        End Set
    End Property
    Public Property aet As Boolean 'AutoEndTasks = 1 : on
        Get
            ' Compared as a string. Turning this off deletes AutoEndTasks, so the getter then sees
            ' the "0" fallback and returns False.
            Return (MD.getvalue(MD.hkcu & "Control Panel\Desktop", "AutoEndTasks", "0") = "1")
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "AutoEndTasks", "1")
            Else
                MD.delvalue(MD.hkcu & "Control Panel\Desktop", "AutoEndTasks") 'delete value
            End If
        End Set
    End Property
    Public Property ar As Boolean
        Get
            ' Compared as the integer 1, matching the DWORD that SetValue writes for an Integer
            ' argument. Off deletes the value, and the fallback 0 then reads as False.
            Return (MD.getvalue(MD.controlset & "Control\CrashControl", "AutoReboot", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\CrashControl", "AutoReboot", 1)
            Else
                MD.delvalue(MD.controlset & "Control\CrashControl", "AutoReboot")
            End If
        End Set
    End Property
    Public Property ars As Boolean
        Get
            Return (MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoRestartShell", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoRestartShell", 1)
            Else
                ' Unlike ar, off writes an explicit 0 instead of deleting the value, so the value
                ' always exists after a set.
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoRestartShell", 0)
            End If
        End Set
    End Property
    Public Property aud As Boolean
        Get
            ' The empty name addresses the key's default (unnamed) value. Off removes the whole
            ' AlwaysUnloadDll key, not just that value.
            Return (MD.getvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer\AlwaysUnloadDll", "", "0") = "1")
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer\AlwaysUnloadDll", "", "1") 'write 1
            Else
                MD.delkeytree(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer\AlwaysUnloadDll")
            End If
        End Set
    End Property
    Public Property bof As Boolean
        Get
            ' ToUpper makes a stored "y" count as on as well. The setter always writes the
            ' uppercase letter.
            Return (MD.getvalue(MD.hklmsw & "Microsoft\Dfrg\Bootoptimizefunction", "Enable", "N").toupper = "Y")
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Dfrg\Bootoptimizefunction", "Enable", "Y")
            Else
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Dfrg\Bootoptimizefunction", "Enable", "N")
            End If
        End Set
    End Property
    Public Property crash As Boolean
        Get
            ' Uses the same pattern as ar: DWORD 1 for on, and the value is deleted for off so the
            ' fallback 0 applies.
            Return (MD.getvalue(MD.controlset & "Services\i8042prt\Parameters", "CrashOnCtrlScroll", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.controlset & "Services\i8042prt\Parameters", "CrashOnCtrlScroll", 1)
            Else
                MD.delvalue(MD.controlset & "Services\i8042prt\Parameters", "CrashOnCtrlScroll")
            End If
        End Set
    End Property
    Public Property d83nc As Boolean
        Get
            Return (MD.getvalue(MD.controlset & "Control\FileSystem", "NtfsDisable8dot3NameCreation", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\FileSystem", "NtfsDisable8dot3NameCreation", 1)
            Else
                MD.delvalue(MD.controlset & "Control\FileSystem", "NtfsDisable8dot3NameCreation")
            End If
        End Set
    End Property
    Public Property dlau As Boolean
        Get
            Return (MD.getvalue(MD.controlset & "Control\FileSystem", "NtfsDisableLastAccessUpdate", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\FileSystem", "NtfsDisableLastAccessUpdate", 1)
            Else
                MD.delvalue(MD.controlset & "Control\FileSystem", "NtfsDisableLastAccessUpdate")
            End If
        End Set
    End Property
    Public Property dpe As Boolean
        Get
            Return (MD.getvalue(MD.controlset & "Control\Session Manager\Memory Management", "DisablePagingExecutive", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager\Memory Management", "DisablePagingExecutive", 1)
            Else
                Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager\Memory Management", "DisablePagingExecutive", 0)
            End If
        End Set
    End Property
    Public Property ep As Integer
        Get
            ' The fallback is 0, and the two trailing arguments 0 and 3 are also passed to
            ' MD.getvalue. The setter writes whatever Integer it is given as a DWORD.
            Return MD.getvalue(MD.controlset & "Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", 0, 0, 3)
        End Get
        Set(value As Integer)
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", value)
        End Set
    End Property
    Public Property lsc As Boolean
        Get
            Return (MD.getvalue(MD.controlset & "Control\Session Manager\Memory Management", "LargeSystemCache", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager\Memory Management", "LargeSystemCache", 1)
            Else
                Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager\Memory Management", "LargeSystemCache", 0)
            End If
        End Set
    End Property
    Public Property mft As Integer
        Get
            ' The fallback is 1, with trailing arguments 1 and 4. As with ep, the setter does not
            ' limit the Integer it writes.
            Return MD.getvalue(MD.controlset & "Control\FileSystem", "NtfsMftZoneReservation", 1, 1, 4)
        End Get
        Set(value As Integer)
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\FileSystem", "NtfsMftZoneReservation", value)
        End Set
    End Property
    Public Property udma As Boolean
        Get
            ' The path is fixed to the 0000 instance under this device class, so only that one
            ' subkey is read or changed.
            Return (MD.getvalue(MD.controlset & "Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0000", "EnableUDMA66", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0000", "EnableUDMA66", 1)
            Else
                MD.delvalue(MD.controlset & "Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0000", "EnableUDMA66")
            End If
        End Set
    End Property
    Public Property eal As Boolean
        Get
            ' This toggle is inverted compared with the others: on deletes EnableAutoLayout and
            ' relies on the fallback 1, while off writes an explicit 0.
            Return (MD.getvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\OptimalLayout", "EnableAutoLayout", 1) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                MD.delvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\OptimalLayout", "EnableAutoLayout")
            Else
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows\CurrentVersion\OptimalLayout", "EnableAutoLayout", 0)
            End If
        End Set
    End Property
#End Region
#Region "Option Adv"
#Region "CacheSize"
    Public Property cdcs As Integer
        Get
            ' A missing CacheSize reads as 0, which cdcsint maps to its fallback index.
            Return MD.getvalue(MD.controlset & "Control\FileSystem\CDFS", "CacheSize", 0)
        End Get
        Set(value As Integer)
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\FileSystem\CDFS", "CacheSize", value)
        End Set
    End Property
    ReadOnly Property cdcsint As Integer
        Get
            ' Treats the value as 619 times a power of two and takes the exponent. For example,
            ' 2476 gives 2476 / 619 = 4, log2 = 2, which has no fractional part, so the result is
            ' 2.
            Dim log As Double = Math.Log(cdcs / 619, 2)
            ' Any value that is not 619·2^n has a fractional exponent and gives 4. That includes
            ' 0, where Log gives -Infinity and -Infinity minus Floor(-Infinity) is NaN, and NaN =
            ' 0 is False.
            Return If(log - Math.Floor(log) = 0, log, 4)
        End Get
    End Property
#End Region
#Region "Prefetch"
    Public Property cdp As Integer
        Get
            Return MD.getvalue(MD.controlset & "Control\FileSystem\CDFS", "Prefetch", 0)
        End Get
        Set(value As Integer)
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\FileSystem\CDFS", "Prefetch", value)
        End Set
    End Property
    Public ReadOnly Property cdpint As Integer
        Get
            ' Does a linear search of cdpints for the stored Prefetch value and returns the first
            ' matching position. For example, &H1C0 returns 3.
            Dim value As Integer = cdp
            Dim found As Boolean
            For i As Integer = 0 To cdpints.Length - 1
                If cdpints(i) = value Then Return i
            Next
            ' When no entry matches, the result is cdpints.Length (10), an index just past the
            ' table.
            If Not found Then Return cdpints.Length
        End Get
    End Property
#End Region
    Public Property cpuname As String
        Get
            ' Kept in the app's own key, not a system path. An empty string stands for not set.
            Return MD.getvalue(key, "cpuname", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(key, "cpuname", value)
        End Set
    End Property
    Public Property ipll As Integer
        Get
            Return MD.getvalue(MD.controlset & "Control\Session Manager\Memory Management", "IoPageLockLimit", 0)
        End Get
        Set(value As Integer)
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager\Memory Management", "IoPageLockLimit", value)
        End Set
    End Property
    ReadOnly Property ipllint As Integer
        Get
            ' Uses the same search as cdpint, over the six-entry ipllints. A missing value
            ' (fallback 0) returns 0, &H20000 returns 3, and any value not in the table returns 6.
            Dim value As Integer = ipll
            Dim found As Boolean
            For i As Integer = 0 To ipllints.Length - 1
                If ipllints(i) = value Then Return i
            Next
            If Not found Then Return ipllints.Length
        End Get
    End Property
    Public Property sldc As Integer
        Get
            Return MD.getvalue(MD.controlset & "Control\Session Manager\Memory Management", "SecondLevelDataCache", 0)
        End Get
        Set(value As Integer)
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager\Memory Management", "SecondLevelDataCache", value)
        End Set
    End Property
    Public Property pte As Integer
        Get
            Return MD.getvalue(MD.controlset & "Control\Session Manager\Memory Management", "SystemPages", 0)
        End Get
        Set(value As Integer)
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager\Memory Management", "SystemPages", value)
        End Set
    End Property
    Public Property act As Integer
        Get
            ' A missing AutoChkTimeOut reads as 10.
            Return MD.getvalue(MD.controlset & "Control\Session Manager", "AutoChkTimeOut", 10)
        End Get
        Set(value As Integer)
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager", "AutoChkTimeOut", value)
        End Set
    End Property
    Public Property cpf As Boolean
        Get
            Return (MD.getvalue(MD.controlset & "Control\Session Manager\Memory Management", "ClearPageFileAtShutdown", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager\Memory Management", "ClearPageFileAtShutdown", 1)
            Else
                ' Off deletes the value, and the getter's fallback 0 then reads as False.
                MD.delvalue(MD.controlset & "Control\Session Manager\Memory Management", "ClearPageFileAtShutdown")
            End If
        End Set
    End Property
    Public Property hat As String
        Get
            ' Handled as a string, so SetValue stores it as a string value and no numeric check is
            ' made here. The same holds for kat and kst.
            Return MD.getvalue(MD.hkcu & "Control Panel\Desktop", "HungAppTimeout", "0")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "HungAppTimeout", value)
        End Set
    End Property
    Public Property kat As String
        Get
            Return MD.getvalue(MD.hkcu & "Control Panel\Desktop", "WaitToKillAppTimeout", "0")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hkcu & "Control Panel\Desktop", "WaitToKillAppTimeout", value)
        End Set
    End Property
    Public Property kst As String
        Get
            Return MD.getvalue(MD.controlset & "Control", "WaitToKillServiceTimeout", "0")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control", "WaitToKillServiceTimeout", value)
        End Set
    End Property
#End Region
#Region "Services"

    Public Property nss() As Boolean
        Get
            ' Uses the prefix MD.policiesexplorer and the usual pattern of DWORD 1 for on and
            ' delete for off.
            Return (MD.getvalue(MD.policiesexplorer, "NoSaveSettings", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.policiesexplorer, "NoSaveSettings", 1)
            Else
                MD.delvalue(MD.policiesexplorer, "NoSaveSettings")
            End If
        End Set
    End Property
    Public Property rbo As Boolean
        Get
            ' The fallback "1" makes a missing ReportBootOk read as on. The setter writes the
            ' strings "1" or "0" rather than DWORDs.
            Return (MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "ReportBootOk", "1") = "1")
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "ReportBootOk", "1")
            Else
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "ReportBootOk", "0")
            End If
        End Set
    End Property
    Public Property pdasd As Boolean
        Get
            ' This one is also stored as string "1" or "0". A missing value reads as off.
            Return (MD.getvalue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "PowerdownAfterShutdown", "0") = "1")
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "PowerdownAfterShutdown", "1")
            Else
                Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "PowerdownAfterShutdown", "0")
            End If
        End Set
    End Property

#End Region
    Public Property be() As Boolean
        Get
            ' The getter is inverted: it starts True and becomes False only when an entry in
            ' BootExecute equals "autocheck autochk *" exactly. A missing value uses the empty
            ' array and stays True.
            Dim b As Boolean = True
            Dim strs As String() = {}
            For Each str As String In MD.getvalue(MD.controlset & "Control\Session Manager", "BootExecute", strs)
                If str = "autocheck autochk *" Then
                    b = False
                    Exit For
                End If
            Next
            Return b
        End Get
        Set(value As Boolean)
            Dim ls As New List(Of String)
            ' Rebuilds the multi-string list and drops blank entries before any change, so the
            ' value written back never contains empty strings from the old data.
            For Each str As String In MD.getvalue(MD.controlset & "Control\Session Manager", "BootExecute", "")
                If str <> "" Then ls.Add(str)
            Next
            If value Then
                ' Walks backward so that RemoveAt does not shift entries the loop has not reached
                ' yet. Every copy of the entry is removed, not just the first.
                For i As Integer = ls.Count - 1 To 0 Step -1
                    If ls.Item(i) = "autocheck autochk *" Then ls.RemoveAt(i)
                Next
            Else
                ' Appends only when the entry is not already present.
                If Not ls.Contains("autocheck autochk *") Then ls.Add("autocheck autochk *")
            End If
            ' Writes the whole list back as a MultiString. The other entries keep their original
            ' order, and an added entry goes at the end.
            Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Session Manager", "BootExecute", ls.ToArray, Microsoft.Win32.RegistryValueKind.MultiString)
        End Set
    End Property
    Public Property bmrus As Integer
        Get
            ' The getter reads only the Shell key, but the setter writes the same size to both
            ' Shell and ShellNoRoam.
            Return MD.getvalue(MD.hkcu & "Software\Microsoft\Windows\Shell", "BagMRU Size", 0)
        End Get
        Set(value As Integer)
            Microsoft.Win32.Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\Shell", "BagMRU Size", value)
            Microsoft.Win32.Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\ShellNoRoam", "BagMRU Size", value)
        End Set
    End Property
    Public Property wpd As String 'WallPaperDir
        Get
            Return MD.getvalue(MD.hklmsw & "Microsoft\Windows\CurrentVersion", "WallPaperDir", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hklmsw & "Microsoft\Windows\CurrentVersion", "WallPaperDir", value)
        End Set
    End Property
    Public Property bbs As String
        Get
            Return MD.getvalue(MD.hkcu & "Software\Microsoft\Internet Explorer\Toolbar", "BackBitmapShell", "")
        End Get
        Set(value As String)
            Microsoft.Win32.Registry.SetValue(MD.hkcu & "Software\Microsoft\Internet Explorer\Toolbar", "BackBitmapShell", value)
        End Set
    End Property
    Public Property wmptitle As String
        Get
            ' An empty fallback means a missing value reads as "". The setter deletes the value
            ' for "", so clearing the title and reading it back agree.
            Return MD.getvalue(MD.hkcu & "Software\Policies\Microsoft\WindowsMediaPlayer", "TitleBar", "")
        End Get
        Set(value As String)
            If value = "" Then
                MD.delvalue(MD.hkcu & "Software\Policies\Microsoft\WindowsMediaPlayer", "TitleBar")
            Else
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Software\Policies\Microsoft\WindowsMediaPlayer", "TitleBar", value)
            End If
        End Set
    End Property
    Public Property ietitle As String
        Get
            Return MD.getvalue(MD.hkcu & "Software\Microsoft\Internet Explorer\Main", "Window Title", "")
        End Get
        Set(value As String)
            ' An empty title removes the value instead of storing an empty string, the same as
            ' wmptitle.
            If value = "" Then
                MD.delvalue(MD.hkcu & "Software\Microsoft\Internet Explorer\Main", "Window Title")
            Else
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Software\Microsoft\Internet Explorer\Main", "Window Title", value)
            End If
        End Set
    End Property
    Public Property tq As Integer
        Get
            ' The fallback is 90, and 50 and 100 are also passed as trailing arguments. The setter
            ' writes the Integer as it is.
            Return MD.getvalue(MD.explorer, "ThumbnailQuality", 90, 50, 100)
        End Get
        Set(value As Integer)
            Microsoft.Win32.Registry.SetValue(MD.explorer, "ThumbnailQuality", value)
        End Set
    End Property
    Public Property ts As Integer
        Get
            ' The fallback is 96, with trailing arguments 32 and 256, which follows the same call
            ' shape as tq.
            Return MD.getvalue(MD.explorer, "ThumbnailSize", 96, 32, 256)
        End Get
        Set(value As Integer)
            Microsoft.Win32.Registry.SetValue(MD.explorer, "ThumbnailSize", value)
        End Set
    End Property
    Public Property dtc As Boolean
        Get
            Return (MD.getvalue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache", 1)
            Else
                MD.delvalue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache")
            End If
        End Set
    End Property
    Public Property cmdfs As Boolean
        Get
            ' Off writes an explicit 0 instead of deleting FullScreen.
            Return (MD.getvalue(MD.hkcu & "Console", "FullScreen", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Console", "FullScreen", 1)
            Else
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Console", "FullScreen", 0)
            End If
        End Set
    End Property
#Region "Windows Update"
    Public Property awr As Boolean
        Get
            ' The mapping is inverted: True means UpdateMode is 0. Off deletes the value, and the
            ' fallback 1 then reads as False.
            Return (MD.getvalue(MD.controlset & "Control\Update", "UpdateMode", 1) = 0)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.controlset & "Control\Update", "UpdateMode", 0)
            Else
                MD.delvalue(MD.controlset & "Control\Update", "UpdateMode")
            End If
        End Set
    End Property
#End Region
#Region "Customize Dialogs"
    Public Property npb As Boolean
        Get
            ' MD.Comdlg32 is the path used by both this property and nfmru. Both delete their
            ' value when off.
            Return (MD.getvalue(MD.Comdlg32, "NoPlacesBar", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.Comdlg32, "NoPlacesBar", 1)
            Else
                MD.delvalue(MD.Comdlg32, "NoPlacesBar")
            End If
        End Set
    End Property
    Public Property nfmru As Boolean
        Get
            Return (MD.getvalue(MD.Comdlg32, "NoFileMRU", 0) = 1)
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.Comdlg32, "NoFileMRU", 1)
            Else
                MD.delvalue(MD.Comdlg32, "NoFileMRU")
            End If
        End Set
    End Property
#End Region
    Public Property ac As Boolean
        Get
            ' The mapping is inverted: True means "Append Completion" is "no". ToLower makes the
            ' check ignore case, and a missing value reads as "yes", which is False.
            Return (MD.getvalue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\AutoComplete", "Append Completion", "yes").tolower = "no")
        End Get
        Set(value As Boolean)
            If value Then
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\AutoComplete", "Append Completion", "no")
            Else
                Microsoft.Win32.Registry.SetValue(MD.hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\AutoComplete", "Append Completion", "yes")
            End If
        End Set
    End Property
    Public los As New List(Of String)
#Region "Const"
    ''' <summary>
    ''' Lookup table for cdpint. An entry's position is the index that cdpint returns for that
    ''' Prefetch value.
    ''' </summary>
    Public cdpints() As Integer = {&H30, &H70, &HE4, &H1C0, &H380, &H540, &H700, &H8C0, &HA78, &HB58}
    ''' <summary>
    ''' Lookup table for ipllint. Its length of 6 is also the result ipllint gives when a value has
    ''' no match.
    ''' </summary>
    Private ipllints() As Integer = {&H0, &H8000, &H10000, &H20000, &H40000, &H60000}
    Public intsldcintel() As Integer = {&H80, &H80, &H100, &H80, &H200, &H100, &H200, &H200, &H200, &H100, &H100, &H200, &H400, &H200, &H200, &H400, &H400, &H800, &H400, &H800}
    Public intsldcamd() As Integer = {&H200, &H100, &H40, &H200, &H100, &H100, &H200, &H100, &H400, &H200, &H400, &H100}
    Public sldcs As Integer() = {&H80, &H100, &H200, &H400, &H800, &HC00, &HFFF}
    ''' <summary>
    ''' Command template in which the quoted %1 stands for the file path, with the second form
    ''' adding /u.
    ''' </summary>
    Private regsvr32 As String = "regsvr32 ""%1"""
    Private unregsvr32 As String = "regsvr32 /u ""%1"""
    Private hextam, inttam As Integer
#End Region
    Private strtam As String
    Private hexlink1() As Byte = {&HF0, &H0, &H0, &H0}
    Private hexlink2() As Byte = {&H0, &H0, &H0, &H0}
    Private binrb1() As Byte = {&H40, &H1, &H0, &H20}
    Private binrb2() As Byte = {&H70, &H1, &H0, &H20}
    Public sisstr() As String = {"16", "24", "32", "48", "64", "72", "96", "128"}
    Private orders() As Integer = {72, 80, 88, 97, 104, 129}
    Private smbin() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H3, &H0, &H0, &H0, &H0, &H0, &H5B, &HE0, &H0, &H0, &H5C, &HE0, &H0, &H0, &H0, &H0}
    Private CPas() As String = {"", "{0DF44EAA-FF21-4412-828E-260A8728E7F1}", "{640167b4-59b0-47a6-b335-a6b3c0695aea}", "{6DFD7C5C-2451-11d3-A299-00C04F8EF6AF}", "{7007ACC7-3202-11D1-AAD2-00805FC1270E}", "{D20EA4E1-3957-11d2-A40B-0C5020524152}", "{D20EA4E1-3957-11d2-A40B-0C5020524153}", "{D6277990-4C6A-11CF-8D87-00AA0060F5BF}", "{E211B736-43FD-11D1-9EFB-0000F8757FCD}"}
End Module
End Namespace
