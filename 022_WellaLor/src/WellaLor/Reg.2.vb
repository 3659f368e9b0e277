' Maps Windows settings onto registry values under HKEY_CURRENT_USER, HKEY_LOCAL_MACHINE and
' HKEY_USERS, and exposes each one as a property of the Reg module. Each getter reads through
' getvalue with an explicit fallback argument. Each setter writes through Registry.SetValue, or
' through delvalue when a setting is turned off. Most Boolean properties count as on only when the
' stored value equals 1. Some remove the value to mean off, and others write an explicit 0, so the
' fallback decides what a missing value reads as. A few properties convert between the stored form
' and a UI form (mw, link, ardrb, sisint, order, ls), and several setters share the module-level
' scratch fields inttam and strtam.
Imports Microsoft.Win32

Namespace WellaLor
Partial Public Module Reg

    ''' <summary>
    ''' This is the common toggle pattern used by most Boolean properties below. The getter passes 0
    ''' as the fallback and tests for equality with 1, so a missing value and any other number, such
    ''' as 2, both read as False.
    ''' </summary>
    Public Property nsmsf() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoStartMenuSubFolders", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                ' An Integer argument makes Registry.SetValue store a REG_DWORD. SetValue also
                ' creates the key path if it does not exist, so enabling works even on a machine
                ' where the policies key was never created.
                Registry.SetValue(policiesexplorer, "NoStartMenuSubFolders", 1)
            Else
                ' Turning the setting off removes the value instead of writing 0. A later read
                ' then gets the 0 fallback and returns False, so disabling and absence look the
                ' same.
                delvalue(policiesexplorer, "NoStartMenuSubFolders")
            End If
        End Set
    End Property

    Public Property nsmmd() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoSMMyDocs", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoSMMyDocs", 1)
            Else
                delvalue(policiesexplorer, "NoSMMyDocs")
            End If
        End Set
    End Property

    Public Property nsmmpt() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoSMMyPictures", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoSMMyPictures", 1)
            Else
                delvalue(policiesexplorer, "NoSMMyPictures")
            End If
        End Set
    End Property

    Public Property nsmmm() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoStartMenuMyMusic", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoStartMenuMyMusic", 1)
            Else
                delvalue(policiesexplorer, "NoStartMenuMyMusic")
            End If
        End Set
    End Property

    Public Property nrdm() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoRecentDocsMenu", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoRecentDocsMenu", 1)
            Else
                delvalue(policiesexplorer, "NoRecentDocsMenu")
            End If
        End Set
    End Property

    Public Property nfm() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoFavoritesMenu", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoFavoritesMenu", 1)
            Else
                delvalue(policiesexplorer, "NoFavoritesMenu")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same 1-or-delete toggle, but it uses the policiesNonEnum key and a CLSID string as the value
    ''' name.
    ''' </summary>
    Public Property smmc() As Boolean
        Get
            Return CBool(getvalue(policiesNonEnum, "{20D04FE0-3AEA-1069-A2D8-08002B30309D}", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesNonEnum, "{20D04FE0-3AEA-1069-A2D8-08002B30309D}", 1)
            Else
                delvalue(policiesNonEnum, "{20D04FE0-3AEA-1069-A2D8-08002B30309D}")
            End If
        End Set
    End Property

    Public Property nsmnp() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoStartMenuNetworkPlaces", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoStartMenuNetworkPlaces", 1)
            Else
                delvalue(policiesexplorer, "NoStartMenuNetworkPlaces")
            End If
        End Set
    End Property

    Public Property nsmcp() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoSMConfigurePrograms", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoSMConfigurePrograms", 1)
            Else
                delvalue(policiesexplorer, "NoSMConfigurePrograms")
            End If
        End Set
    End Property

    Public Property nnc() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoNetworkConnections", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoNetworkConnections", 1)
            Else
                delvalue(policiesexplorer, "NoNetworkConnections")
            End If
        End Set
    End Property

    Public Property nsf() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoSetFolders", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoSetFolders", 1)
            Else
                delvalue(policiesexplorer, "NoSetFolders")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the policy toggles, this getter falls back to 1, so a missing value reads as True.
    ''' The setter always writes an explicit 0 or 1 and never deletes.
    ''' </summary>
    Public Property ebt() As Boolean
        Get
            Return CBool(getvalue(hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "EnableBalloonTips", 1) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                ' inttam is a module-level field that the admin and guest setters reuse. Here it
                ' only holds the DWORD that the next line writes.
                inttam = 1
            Else
                inttam = 0
            End If
            Registry.SetValue(hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "EnableBalloonTips", inttam)
        End Set
    End Property

    Public Property ntot() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoToolbarsOnTaskbar", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoToolbarsOnTaskbar", 1)
            Else
                delvalue(policiesexplorer, "NoToolbarsOnTaskbar")
            End If
        End Set
    End Property

    Public Property ntid() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoTrayItemsDisplay", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoTrayItemsDisplay", 1)
            Else
                delvalue(policiesexplorer, "NoTrayItemsDisplay")
            End If
        End Set
    End Property

    Public Property ltb() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "LockTaskbar", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "LockTaskbar", 1)
            Else
                delvalue(policiesexplorer, "LockTaskbar")
            End If
        End Set
    End Property

    Public Property ntcm() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoTrayContextMenu", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoTrayContextMenu", 1)
            Else
                delvalue(policiesexplorer, "NoTrayContextMenu")
            End If
        End Set
    End Property

    Public Property HideClock() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "HideClock", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "HideClock", 1)
            Else
                delvalue(policiesexplorer, "HideClock")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Converts between a stored negative number and a smaller positive number shown to the user,
    ''' using a factor of 15. Example: the fallback "-2310" becomes 2310 through Abs, and 2310 \ 15
    ''' gives "154".
    ''' </summary>
    Public Property mw() As String
        Get
            ' The division is integer division and truncates, so a stored -2315 also reads as 154.
            ' Abs makes a positive stored value read the same as its negative. A non-numeric
            ' stored string makes CInt throw InvalidCastException.
            Return CStr(Math.Abs(CInt(getvalue(hkcu & "Control Panel\Desktop\WindowMetrics", "MinWidth", "-2310"))) \ 15)
        End Get
        Set(ByVal value As String)
            ' Reverses the getter: "154" becomes -154 * 15 = -2310, which is stored as the string
            ' "-2310" (REG_SZ). A non-numeric value throws before anything is written.
            Registry.SetValue(hkcu & "Control Panel\Desktop\WindowMetrics", "MinWidth", ((- CInt(value)) * 15).ToString)
        End Set
    End Property

    ''' <summary>
    ''' Short-date pattern; "M/d/yyyy" is returned when getvalue falls back. The setter writes the
    ''' string exactly as given, with no format check.
    ''' </summary>
    Public Property sd() As String
        Get
            Return CStr(getvalue(hkcu & "Control Panel\International", "sShortDate", "M/d/yyyy"))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hkcu & "Control Panel\International", "sShortDate", value)
        End Set
    End Property

    ''' <summary>
    ''' Long-date pattern with its own fallback. Like sd, it is written without validation.
    ''' </summary>
    Public Property ld() As String
        Get
            Return CStr(getvalue(hkcu & "Control Panel\International", "sLongDate", "dddd, MMMM dd, yyyy"))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hkcu & "Control Panel\International", "sLongDate", value)
        End Set
    End Property

    ''' <summary>
    ''' Time-format pattern; same read and write behaviour as sd and ld.
    ''' </summary>
    Public Property tf() As String
        Get
            Return CStr(getvalue(hkcu & "Control Panel\International", "sTimeFormat", "h:mm:ss tt"))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hkcu & "Control Panel\International", "sTimeFormat", value)
        End Set
    End Property

    ''' <summary>
    ''' This property and the three after it have no declared type, so they pass Object through
    ''' unchanged. An empty value name addresses the key's default (unnamed) value.
    ''' </summary>
    Public Property emname()
        Get
            Return getvalue(hklmsw & "Classes\CLSID\{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}", "", "")
        End Get
        Set(ByVal Value)
            Registry.SetValue(hklmsw & "Classes\CLSID\{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}", "", Value)
        End Set
    End Property

    Public Property eminfo()
        Get
            Return getvalue(hklmsw & "Classes\CLSID\{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}", "InfoTip", "")
        End Get
        Set(ByVal Value)
            Registry.SetValue(hklmsw & "Classes\CLSID\{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}", "InfoTip", Value)
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the default value of the command subkey beneath a verb key under shell.
    ''' </summary>
    Public Property emcmd()
        Get
            Return getvalue(hklmsw & "Classes\CLSID\{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}\shell\Chạy\command", "", "")
        End Get
        Set(ByVal Value)
            Registry.SetValue(hklmsw & "Classes\CLSID\{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}\shell\Chạy\command", "", Value)
        End Set
    End Property

    ''' <summary>
    ''' Default value of the DefaultIcon subkey under the same CLSID key as emname and eminfo.
    ''' </summary>
    Public Property emicon()
        Get
            Return getvalue(hklmsw & "Classes\CLSID\{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}\DefaultIcon", "", "")
        End Get
        Set(ByVal Value)
            Registry.SetValue(hklmsw & "Classes\CLSID\{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}\DefaultIcon", "", Value)
        End Set
    End Property

    ''' <summary>
    ''' Same 1-or-delete policy toggle as above.
    ''' </summary>
    Public Property nd() As Boolean
        Get
            Return CBool(getvalue(policiesexplorer, "NoDesktop", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoDesktop", 1)
            Else
                delvalue(policiesexplorer, "NoDesktop")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Explicit 0/1 toggle whose fallback is 1, so a missing ShowInfoTip reads as True.
    ''' </summary>
    Public Property sit() As Boolean
        Get
            Return CBool(getvalue(hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ShowInfoTip", 1) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ShowInfoTip", 1)
            Else
                Registry.SetValue(hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ShowInfoTip", 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Lives under Control Panel\Desktop rather than a policies key but follows the 1-or-delete
    ''' pattern; a missing value reads as False.
    ''' </summary>
    Public Property pdv() As Boolean
        Get
            Return CBool(getvalue(hkcu & "Control Panel\Desktop", "PaintDesktopVersion", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hkcu & "Control Panel\Desktop", "PaintDesktopVersion", 1)
            Else
                delvalue(hkcu & "Control Panel\Desktop", "PaintDesktopVersion")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The true or false state comes from the first four bytes of a binary value, not from a
    ''' number.
    ''' </summary>
    Public Property link() As Boolean
        Get
            ' Assigning to the property name sets the return value. It starts as True and becomes
            ' False at the first nonzero byte among indexes 0 to 3.
            link = True
            ' hexlink1 is passed as the fallback. The loop reads indexes 0 to 3, so both the
            ' stored value and hexlink1 must hold at least four bytes, or an
            ' IndexOutOfRangeException follows.
            Dim temc As Byte() = CType(getvalue(explorer, "link", hexlink1), Byte())
            For i As Integer = 0 To 3
                If temc(i) <> 0 Then
                    link = False
                    Exit For
                End If
            Next
        End Get
        Set(ByVal value As Boolean)
            ' The setter writes one of two whole byte arrays. Whether reading back gives the value
            ' just set depends only on the first four bytes of hexlink1 and hexlink2.
            If value Then
                Registry.SetValue(explorer, "link", hexlink2)
            Else
                Registry.SetValue(explorer, "link", hexlink1)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Inverted sense: True means the IsShortcut value is absent, checked with existvalue rather
    ''' than by reading its content.
    ''' </summary>
    Public Property rsa() As Boolean
        Get
            Return Not existvalue(hklmsw & "Classes\lnkfile", "IsShortcut")
        End Get

        Set(ByVal value As Boolean)
            If value Then
                ' Setting True deletes IsShortcut, which the getter then reports as True.
                delvalue(hklmsw & "Classes\lnkfile", "IsShortcut")
            Else
                ' An empty REG_SZ is enough, because the getter checks only whether the value
                ' exists, not what it holds.
                Registry.SetValue(hklmsw & "Classes\lnkfile", "IsShortcut", "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' True only when both ShellFolder values agree: the four leading Attributes bytes equal 70 01
    ''' 00 20 (hex), and CallForAttributes is 0.
    ''' </summary>
    Public Property ardrb() As Boolean
        Get
            Dim ct As Byte() = CType(getvalue(hklmsw & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "Attributes", binrb1), Byte())
            ' VB's And on Booleans evaluates every operand, so all four byte reads happen even
            ' when the first test fails. ct therefore needs at least four bytes, whether it was
            ' read or came from the binrb1 fallback.
            Return ((ct(0) = &H70) And (ct(1) = &H1) And (ct(2) = 0) And (ct(3) = &H20)) And getvalue(hklmsw & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "CallForAttributes", 0) = 0
        End Get
        Set(ByVal value As Boolean)
            If value Then
                ' Both values are written, in this order. The getter compares against literal
                ' bytes rather than against binrb2, so a True read after this write depends on
                ' binrb2 starting with those four bytes.
                Registry.SetValue(hklmsw & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "Attributes", binrb2)
                Registry.SetValue(hklmsw & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "CallForAttributes", 0)
            Else
                Registry.SetValue(hklmsw & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "Attributes", binrb1)
                ' A nonzero CallForAttributes, 64 here, makes the getter return False whatever the
                ' Attributes bytes are.
                Registry.SetValue(hklmsw & "Classes\CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\ShellFolder", "CallForAttributes", 64)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The count is held as a string and written as REG_SZ, even though the fallback "500" is
    ''' numeric. No range check is done.
    ''' </summary>
    Public Property mci() As String
        Get
            Return CStr(getvalue(hklmsw & "Microsoft\Windows\CurrentVersion\Explorer", "Max Cached Icons", "500"))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hklmsw & "Microsoft\Windows\CurrentVersion\Explorer", "Max Cached Icons", value)
        End Set
    End Property

    ''' <summary>
    ''' Icon size is also kept as a string, with "32" as the fallback, and passes unchanged to
    ''' sisint.
    ''' </summary>
    Public Property sis() As String
        Get
            Return CStr(getvalue(hkcu & "Control Panel\Desktop\WindowMetrics", "Shell Icon Size", "32"))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hkcu & "Control Panel\Desktop\WindowMetrics", "Shell Icon Size", value)
        End Set
    End Property

    ''' <summary>
    ''' Turns the stored icon-size string into a position in sisstr, for example as an index into a
    ''' list control.
    ''' </summary>
    Public ReadOnly Property sisint() As Integer
        Get
            Dim st As String = sis
            ' Scans indexes 0 to 7, so sisstr must have at least eight entries. The first equal
            ' entry wins.
            For i As Integer = 0 To 7
                If sisstr(i) = st Then Return i
            Next
            ' When no entry matches, the result is 0, the same as a match at index 0, so callers
            ' cannot tell the two apart.
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Exposes SortOrderIndex as a position within the orders array, not as the raw stored number.
    ''' </summary>
    Public Property order() As Integer
        Get
            ' Array.IndexOf compares with Equals against the boxed value returned by getvalue, so
            ' the element types in orders must match what is stored, such as Integer for a DWORD.
            ' 72 is passed as the fallback.
            Dim tam As Integer = Array.IndexOf(orders, getvalue(hklmsw & "Classes\CLSID\{450D8FBA-AD25-11D0-98A8-0800361B1103}", "SortOrderIndex", 72))
            If tam > -1 Then
                Return tam
            Else
                ' An unknown stored number is reported as position 0 rather than as -1.
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            ' value is used directly as an index into orders. An out-of-range position throws
            ' IndexOutOfRangeException and nothing is written.
            Registry.SetValue(hklmsw & "Classes\CLSID\{450D8FBA-AD25-11D0-98A8-0800361B1103}", "SortOrderIndex", orders(value))
        End Set
    End Property

    ''' <summary>
    ''' 1-or-delete toggle under the machine-wide policies\system key. Writing under
    ''' HKEY_LOCAL_MACHINE generally needs administrative rights, otherwise SetValue throws.
    ''' </summary>
    Public Property swl() As Boolean
        Get
            Return CBool(getvalue(hklmsw & "Microsoft\Windows\CurrentVersion\policies\system", "shutdownwithoutlogon", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hklmsw & "Microsoft\Windows\CurrentVersion\policies\system", "shutdownwithoutlogon", 1)
            Else
                delvalue(hklmsw & "Microsoft\Windows\CurrentVersion\policies\system", "shutdownwithoutlogon")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern and key as swl, for a different value name.
    ''' </summary>
    Public Property ddlun() As Boolean
        Get
            Return CBool(getvalue(hklmsw & "Microsoft\Windows\CurrentVersion\policies\system", "dontdisplaylastusername", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hklmsw & "Microsoft\Windows\CurrentVersion\policies\system", "dontdisplaylastusername", 1)
            Else
                delvalue(hklmsw & "Microsoft\Windows\CurrentVersion\policies\system", "dontdisplaylastusername")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Winlogon toggles here compare with the string "1" and write "1" as REG_SZ, not as a
    ''' DWORD. Off deletes the value.
    ''' </summary>
    Public Property aal() As Boolean
        Get
            Return CBool(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoAdminLogon", "0") = "1")
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoAdminLogon", "1")
            Else
                delvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoAdminLogon")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This and the next two properties pass strings straight through, with "" as the fallback.
    ''' They are written as REG_SZ exactly as supplied.
    ''' </summary>
    Public Property dun() As String
        Get
            Return CStr(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "DefaultUserName", ""))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "DefaultUserName", value)
        End Set
    End Property

    Public Property dp() As String
        Get
            Return CStr(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "DefaultPassword", ""))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "DefaultPassword", value)
        End Set
    End Property

    Public Property ddn() As String
        Get
            Return CStr(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "DefaultDomainName", ""))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "DefaultDomainName", value)
        End Set
    End Property

    ''' <summary>
    ''' Same string-"1"-or-delete pattern as aal.
    ''' </summary>
    Public Property fal() As Boolean
        Get
            Return CBool(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "ForceAutoLogon", "0") = "1")
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "ForceAutoLogon", "1")
            Else
                delvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "ForceAutoLogon")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string-"1"-or-delete pattern as aal.
    ''' </summary>
    Public Property iso() As Boolean
        Get
            Return CBool(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "IgnoreShiftOverride", "0") = "1")
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "IgnoreShiftOverride", "1")
            Else
                delvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "IgnoreShiftOverride")
            End If
        End Set
    End Property

    ''' <summary>
    ''' -1 is a sentinel: it is the fallback when reading, and setting -1 deletes the value. Any
    ''' other number, including 0, is written as a DWORD.
    ''' </summary>
    Public Property alc() As Integer
        Get
            Return CInt(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoLogonCount", -1))
        End Get
        Set(ByVal value As Integer)
            If value = -1 Then
                delvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoLogonCount")
            Else
                Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoLogonCount", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Explicit 0/1 DWORD with a fallback of 1, so a missing value reads as True. It is never
    ''' deleted.
    ''' </summary>
    Public Property ams() As Boolean
        Get
            Return CBool(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AllowMultipleTSSessions", 1) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AllowMultipleTSSessions", 1)
            Else
                Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "AllowMultipleTSSessions", 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same explicit 0/1 scheme as ams, with a fallback of 1.
    ''' </summary>
    Public Property lt() As Boolean
        Get
            Return CBool(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "LogonType", 1) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "LogonType", 1)
            Else
                Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "LogonType", 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This and the following Winlogon text properties are plain string pass-throughs with "" as
    ''' the fallback.
    ''' </summary>
    Public Property wc() As String
        Get
            Return CStr(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "Welcome", ""))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "Welcome", value)
        End Set
    End Property

    Public Property lp() As String
        Get
            Return CStr(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "LogonPrompt", ""))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "LogonPrompt", value)
        End Set
    End Property

    Public Property lnc() As String
        Get
            Return CStr(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeCaption", ""))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeCaption", value)
        End Set
    End Property

    Public Property lnt() As String
        Get
            Return CStr(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeText", ""))
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeText", value)
        End Set
    End Property

    ''' <summary>
    ''' Works on the .DEFAULT profile under HKEY_USERS rather than the current user's hive, so it
    ''' does not change the signed-in user's own wallpaper value.
    ''' </summary>
    Public Property lbg() As String
        Get
            Return CStr(getvalue("HKEY_USERS\.DEFAULT\Control Panel\Desktop", "Wallpaper", ""))
        End Get
        Set(ByVal value As String)
            Registry.SetValue("HKEY_USERS\.DEFAULT\Control Panel\Desktop", "Wallpaper", value)
        End Set
    End Property

    ''' <summary>
    ''' Encodes two policy values as three states: 0 when DisableStatusMessages is 1, 2 when only
    ''' verbosestatus is 1, and 1 otherwise.
    ''' </summary>
    Public Property ls() As Integer
        Get
            Dim tam As Boolean
            Dim vs As Boolean = CBool(getvalue(hklmsw & "Microsoft\Windows\CurrentVersion\Policies\System", "verbosestatus", 0) = 1)
            tam = CBool(getvalue(hklmsw & "Microsoft\Windows\CurrentVersion\Policies\System", "DisableStatusMessages", 0) = 1)
            ' DisableStatusMessages is tested first, so it wins: if both values are 1, the result
            ' is 0.
            If tam Then Return 0
            If vs Then Return 2
            Return 1
        End Get
        Set(ByVal value As Integer)
            ' Values other than 0, 1 and 2 match no Case and write nothing.
            Select Case value
                Case 0
                    ' verbosestatus is left as it is here. That is harmless for reading, because
                    ' the getter returns 0 before it looks at verbosestatus.
                    Registry.SetValue(hklmsw & "Microsoft\Windows\CurrentVersion\Policies\System", "DisableStatusMessages", 1)
                Case 1
                    delvalue(hklmsw & "Microsoft\Windows\CurrentVersion\Policies\System", "DisableStatusMessages")
                    delvalue(hklmsw & "Microsoft\Windows\CurrentVersion\Policies\System", "verbosestatus")
                Case 2
                    delvalue(hklmsw & "Microsoft\Windows\CurrentVersion\Policies\System", "DisableStatusMessages")
                    Registry.SetValue(hklmsw & "Microsoft\Windows\CurrentVersion\Policies\System", "verbosestatus", 1)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Explicit 0/1 DWORD using the shared inttam field. The fallback is 0, so a missing
    ''' Administrator value reads as False.
    ''' </summary>
    Public Property admin() As Boolean
        Get
            Return CBool(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", "Administrator", 0) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                inttam = 1
            Else
                inttam = 0
            End If
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", "Administrator", inttam)
        End Set
    End Property

    ''' <summary>
    ''' Same scheme as admin, but the fallback is 1, so a missing guest value reads as True.
    ''' </summary>
    Public Property guest() As Boolean
        Get
            Return CBool(getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", "guest", 1) = 1)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                inttam = 1
            Else
                inttam = 0
            End If
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", "guest", inttam)
        End Set
    End Property

    ReadOnly Property currentuser() As String
        Get
            strtam = My.User.Name
            Return strtam.Substring(strtam.LastIndexOf("\") + 1)
        End Get
    End Property
End Module
End Namespace
