' Exposes Windows policy switches as Boolean or Integer properties of the Reg module, each reading
' and writing one named value under a shared key path such as policiesexplorer, policiessystem,
' uninstall or zone3, or under a path built from hkcu or hklmsw. Most Boolean setters write the
' number 1 to enable and delete the value to disable, and their getters report True only when the
' stored value equals 1, so a missing value reads as off. A few properties invert that pattern or
' hold three states. resetdefault drives the whole set: it clears alluser and calls detectuser,
' assigns defaults through these and many other setters, repeats a subset with alluser set, then
' restores alluser and calls Main.detect.
Imports Microsoft.Win32
Namespace WellaLor
Partial Public Module Reg
#Region "Setting Item"
#Region "Windows Update"
    ''' <summary>
    ''' Reads and writes value 1803 under zone3. Unlike the other switches here, False writes an
    ''' explicit 0 instead of deleting the value. The getter passes 0 as the fallback and compares
    ''' with 1, so both a written 0 and a missing value read as False.
    ''' </summary>
    Public Property download() As Boolean
        Get
            Return getvalue(zone3, "1803", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                ' Registry.SetValue creates the key if it is absent and stores a boxed Integer as
                ' a DWORD, so the getter's comparison with 1 matches this write.
                Registry.SetValue(zone3, "1803", 1)
            Else
                Registry.SetValue(zone3, "1803", 0)
            End If
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Follows the common pattern: True writes 1 and False deletes the value, so absence, not a
    ''' stored 0, means the policy is off. After nrch = False the getter falls back to 0 and returns
    ''' False, so the round trip holds.
    ''' </summary>
    Public Property nrch() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoRecentDocsHistory", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoRecentDocsHistory", 1)
            Else
                ' delvalue removes the named value instead of writing 0, so turning a switch off
                ' leaves no trace of it under the key.
                delvalue(policiesexplorer, "NoRecentDocsHistory")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same write-1 or delete pattern on ClearRecentDocsOnExit under policiesexplorer. resetdefault
    ''' clears it in both passes, once with alluser False and once with alluser True.
    ''' </summary>
    Public Property crdoe() As Boolean
        Get
            Return getvalue(policiesexplorer, "ClearRecentDocsOnExit", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "ClearRecentDocsOnExit", 1)
            Else
                delvalue(policiesexplorer, "ClearRecentDocsOnExit")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Write-1 or delete switch for NoActiveDesktop under policiesexplorer. Any stored value other
    ''' than 1, for example 2, reads as False.
    ''' </summary>
    Public Property nad() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoActiveDesktop", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoActiveDesktop", 1)
            Else
                delvalue(policiesexplorer, "NoActiveDesktop")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Write-1 or delete switch for NoControlPanel under policiesexplorer.
    ''' </summary>
    Public Property ncp() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoControlPanel", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoControlPanel", 1)
            Else
                delvalue(policiesexplorer, "NoControlPanel")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Three-state Integer. The setter writes any value below 2 as it stands and deletes the value
    ''' for 2 or more. For example, fccp = 0 stores 0 and fccp = 3 removes the value. The getter
    ''' passes 2 among its fallback arguments, which matches what the delete case leaves behind.
    ''' </summary>
    Public Property fccp() As Integer
        Get
            ' The key is spelled out as hkcu plus a literal path instead of going through
            ' policiesexplorer, so it follows whatever hkcu holds.
            Return CInt(getvalue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "ForceClassicControlPanel", 2, 0, 2, 2))
        End Get
        Set(ByVal value As Integer)
            ' Only the upper bound is checked, so a negative value is also written to the
            ' registry.
            If value < 2 Then
                Registry.SetValue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "ForceClassicControlPanel", value)
            Else
                delvalue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "ForceClassicControlPanel")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Write-1 or delete switch for NoPropertiesMyComputer under policiesexplorer.
    ''' </summary>
    Public Property npmc() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoPropertiesMyComputer", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoPropertiesMyComputer", 1)
            Else
                delvalue(policiesexplorer, "NoPropertiesMyComputer")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Write-1 or delete switch for NoFolderOptions under policiesexplorer.
    ''' </summary>
    Public Property nfo() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoFolderOptions", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoFolderOptions", 1)
            Else
                delvalue(policiesexplorer, "NoFolderOptions")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Inverted switch on CheckedValue under hklmsw. The getter returns True when the value reads
    ''' -1, which is also the fallback passed, so a deleted value reads True. The setter deletes on
    ''' True and writes 1 on False. Trace: forcenotbeshow = False stores 1, and since 1 is not -1
    ''' the getter then returns False.
    ''' </summary>
    Public Property forcenotbeshow() As Boolean
        Get
            Return getvalue(hklmsw + "Microsoft\Windows\CurrentVersion\Explorer\Advanced\Folder\Hidden\SHOWALL", "CheckedValue", -1) = -1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                delvalue(hklmsw + "Microsoft\Windows\CurrentVersion\Explorer\Advanced\Folder\Hidden\SHOWALL", "CheckedValue")
            Else
                Registry.SetValue(hklmsw + "Microsoft\Windows\CurrentVersion\Explorer\Advanced\Folder\Hidden\SHOWALL", "CheckedValue", 1)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Write-1 or delete switch for NoFileAssociate under policiesexplorer.
    ''' </summary>
    Public Property nfa() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoFileAssociate", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoFileAssociate", 1)
            Else
                delvalue(policiesexplorer, "NoFileAssociate")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Write-1 or delete switch for NoSetTaskbar under policiesexplorer.
    ''' </summary>
    Public Property nst() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoSetTaskbar", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoSetTaskbar", 1)
            Else
                delvalue(policiesexplorer, "NoSetTaskbar")
            End If
        End Set
    End Property
    ''' <summary>
    ''' From here, the display-page switches use policiessystem instead of policiesexplorer. The
    ''' write-1 or delete pattern is unchanged.
    ''' </summary>
    Public Property ndcpl() As Boolean
        Get
            Return getvalue(policiessystem, "NoDispCPL", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiessystem, "NoDispCPL", 1)
            Else
                delvalue(policiessystem, "NoDispCPL")
            End If
        End Set
    End Property
    Public Property ndsp() As Boolean
        Get
            Return getvalue(policiessystem, "NoDispSettingsPage", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiessystem, "NoDispSettingsPage", 1)
            Else
                delvalue(policiessystem, "NoDispSettingsPage")
            End If
        End Set
    End Property
    ''' <summary>
    ''' NoThemesTab lives under policiesexplorer, even though it sits among the policiessystem
    ''' display switches.
    ''' </summary>
    Public Property ntt() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoThemesTab", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoThemesTab", 1)
            Else
                delvalue(policiesexplorer, "NoThemesTab")
            End If
        End Set
    End Property
    Public Property ndbp() As Boolean
        Get
            Return getvalue(policiessystem, "NoDispBackgroundPage", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiessystem, "NoDispBackgroundPage", 1)
            Else
                delvalue(policiessystem, "NoDispBackgroundPage")
            End If
        End Set
    End Property
    Public Property ndssp() As Boolean
        Get
            Return getvalue(policiessystem, "NoDispScrSavPage", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiessystem, "NoDispScrSavPage", 1)
            Else
                delvalue(policiessystem, "NoDispScrSavPage")
            End If
        End Set
    End Property
#Region "Screen Saver"
    ''' <summary>
    ''' Inverted switch. The getter returns True when ScreenSaveActive reads 0 and passes 1 as the
    ''' fallback, so a missing value reads False. The setter writes 0 on True and deletes on False.
    ''' A deleted value therefore reads back False, keeping the round trip consistent.
    ''' </summary>
    Public Property ssa() As Boolean
        Get
            Return getvalue(hkcu + "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaveActive", 1) = 0
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hkcu + "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaveActive", 0)
            Else
                delvalue(hkcu + "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaveActive")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Three-state Integer whose delete rule differs from fccp. Only exactly 2 deletes the value,
    ''' and every other number is written as given, including 3 or -1. For example, ssis = 0 stores
    ''' 0, and the getter then returns 0 instead of the fallback 2.
    ''' </summary>
    Public Property ssis() As Integer
        Get
            Return CInt(getvalue(hkcu + "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaverIsSecure", 2, 0, 2, 2))
        End Get
        Set(ByVal value As Integer)
            If value = 2 Then
                delvalue(hkcu + "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaverIsSecure")
            Else
                Registry.SetValue(hkcu + "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaverIsSecure", value)
            End If
        End Set
    End Property
#End Region
    Public Property ndap() As Boolean
        Get
            Return getvalue(policiessystem, "NoDispAppearancePage", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiessystem, "NoDispAppearancePage", 1)
            Else
                delvalue(policiessystem, "NoDispAppearancePage")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Write-1 or delete switch under a literal hkcu System policy path. resetdefault resets this
    ''' one only in its first pass, and the same holds for ncc and nsc below.
    ''' </summary>
    Public Property nvsc() As Boolean
        Get
            Return getvalue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoVisualStyleChoice", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoVisualStyleChoice", 1)
            Else
                delvalue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoVisualStyleChoice")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same literal hkcu System path as nvsc, with the value name NoColorChoice.
    ''' </summary>
    Public Property ncc() As Boolean
        Get
            Return getvalue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoColorChoice", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoColorChoice", 1)
            Else
                delvalue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoColorChoice")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same literal hkcu System path, with the value name NoSizeChoice.
    ''' </summary>
    Public Property nsc() As Boolean
        Get
            Return getvalue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoSizeChoice", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoSizeChoice", 1)
            Else
                delvalue(hkcu + "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoSizeChoice")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Back to policiesexplorer for the animation and keyboard-indicator switches, using the
    ''' write-1 or delete pattern.
    ''' </summary>
    Public Property nca() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoChangeAnimation", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoChangeAnimation", 1)
            Else
                delvalue(policiesexplorer, "NoChangeAnimation")
            End If
        End Set
    End Property
    Public Property nckni() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoChangeKeyboardNavigationIndicators", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoChangeKeyboardNavigationIndicators", 1)
            Else
                delvalue(policiesexplorer, "NoChangeKeyboardNavigationIndicators")
            End If
        End Set
    End Property
    '-------------------------------------------------------------------------------
    '-----                   Add And Remove Programs
    '-------------------------------------------------------------------------------
    Public Property arpa() As Boolean
        Get
            ' The Add and Remove Programs switches all share the uninstall key path. Each one
            ' writes 1 on True and deletes on False.
            Return getvalue(uninstall, "NoAddRemovePrograms", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(uninstall, "NoAddRemovePrograms", 1)
            Else
                delvalue(uninstall, "NoAddRemovePrograms")
            End If
        End Set
    End Property
    Public Property arp() As Boolean
        Get
            ' Note the pairing: arp controls NoRemovePage and anp controls NoAddPage.
            Return getvalue(uninstall, "NoRemovePage", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(uninstall, "NoRemovePage", 1)
            Else
                delvalue(uninstall, "NoRemovePage")
            End If
        End Set
    End Property
    Public Property anp() As Boolean
        Get
            Return getvalue(uninstall, "NoAddPage", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(uninstall, "NoAddPage", 1)
            Else
                delvalue(uninstall, "NoAddPage")
            End If
        End Set
    End Property
    Public Property arwc() As Boolean
        Get
            Return getvalue(uninstall, "NoWindowsSetupPage", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(uninstall, "NoWindowsSetupPage", 1)
            Else
                delvalue(uninstall, "NoWindowsSetupPage")
            End If
        End Set
    End Property
    Public Property afd() As Boolean
        Get
            Return getvalue(uninstall, "NoAddFromCDorFloppy", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(uninstall, "NoAddFromCDorFloppy", 1)
            Else
                delvalue(uninstall, "NoAddFromCDorFloppy")
            End If
        End Set
    End Property
    Public Property afn() As Boolean
        Get
            Return getvalue(uninstall, "NoAddFromNetwork", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(uninstall, "NoAddFromNetwork", 1)
            Else
                delvalue(uninstall, "NoAddFromNetwork")
            End If
        End Set
    End Property
    Public Property spad() As Boolean
        Get
            ' spad maps to NoChooseProgramsPage.
            Return getvalue(uninstall, "NoChooseProgramsPage", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(uninstall, "NoChooseProgramsPage", 1)
            Else
                delvalue(uninstall, "NoChooseProgramsPage")
            End If
        End Set
    End Property
    Public Property afwu() As Boolean
        Get
            ' afwu maps to NoAddFromInternet.
            Return getvalue(uninstall, "NoAddFromInternet", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(uninstall, "NoAddFromInternet", 1)
            Else
                delvalue(uninstall, "NoAddFromInternet")
            End If
        End Set
    End Property
    Public Property nsi() As Boolean
        Get
            Return getvalue(uninstall, "NoSupportInfo", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(uninstall, "NoSupportInfo", 1)
            Else
                delvalue(uninstall, "NoSupportInfo")
            End If
        End Set
    End Property
#End Region
#Region "Printer"
    ''' <summary>
    ''' The printer switches use policiesexplorer with the write-1 or delete pattern.
    ''' </summary>
    Public Property nap() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoAddPrinter", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoAddPrinter", 1)
            Else
                delvalue(policiesexplorer, "NoAddPrinter")
            End If
        End Set
    End Property
    Public Property ndp() As Boolean
        Get
            Return getvalue(policiesexplorer, "NoDeletePrinter", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(policiesexplorer, "NoDeletePrinter", 1)
            Else
                delvalue(policiesexplorer, "NoDeletePrinter")
            End If
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Restores defaults in two passes, because every setter writes through shared state that
    ''' alluser and detectuser control. The first pass covers the full list with alluser False. The
    ''' second pass covers a subset with alluser True. The caller's alluser choice is then put back
    ''' and the program's detection runs again. The assignments call property setters, so each line
    ''' writes or deletes registry data rather than setting a field.
    ''' </summary>
    Public Sub resetdefault()
        ' Saves the caller's alluser so it can be restored after both passes have changed it.
        Dim temp As Boolean = alluser
        alluser = False
        ' detectuser must run after alluser changes and before any setter, so the first batch
        ' writes under the alluser = False setting.
        detectuser()
        '------------------------New Setting Item -----------------------
        dpe = False
        lsc = False
        bof = True
        aud = False
        ar = True
        crash = False
        ars = True
        aet = False
        aed = False
        eal = True
        dlau = False
        d83nc = False
        udma = False
        ep = 3
        mft = 1
        sldc = 0
        ipll = 0
        cdcs = 0
        cdp = 0
        pte = 0
        act = 10
        rbo = True
        nss = False
        cpf = False
        ' These timing defaults are assigned as strings, not numbers, unlike most settings here.
        hat = "5000"
        kat = "20000"
        kst = "20000"
        pdasd = False
        nvidiaoc = False
        fxoc = False
        dxdmmx = False
        dxdagp = False
        dxdws = False
        dxdi = False
        dxeps = False
        dxsfr = False
        dxdnsl = False
        dxfnsl = False
        dxeo = False
        dxddp2 = False
        dxso = False
        eblba = False
        dtol = False
        cdar = True
        usbar = False
        ncb = False
        bmrus = 400
        ' The default is derived from windir at reset time rather than fixed.
        wpd = windir + "\Web\Wallpaper"
        bbs = ""
        wmptitle = ""
        ietitle = ""
        ts = 96
        tq = 90
        dtc = False
        awr = False
        cmdfs = False
        npb = False
        nfmru = False
        ac = True
        sdlf = 0
        beep = False
        sgb = True
        nrs = False
        nldsc = False
        windowshell = "Explorer.exe"
        uihost = "Logonui.exe"
        GinaDLL = ""
        lsass = ""
        sfcd = False
        ' Built from sysdir, in the same way that wpd uses windir.
        dllcd = sysdir + "\DLLCache"
        SfcQuota = -1
        ' Some defaults go to members of other modules, such as AutoPlay, Drive and RestrictRun,
        ' by qualified name.
        AutoPlay.ndtar = &H95
        AutoPlay.ndar = 0
        lnc = ""
        lnt = ""
        aal = False
        dun = ""
        dp = ""
        fal = False
        iso = False
        alc = -1
        lt = True
        ams = True
        ddlun = False
        swl = True
        ls = 1
        lbg = ""
        lp = ""
        wc = ""
        admin = False
        guest = True
        user = True
        'folder options
        nvcm = False
        cmst = True
        cmct = False
        cmmt = False
        ecm = False
        niow = False
        cmn = True
        cmdll = False
        cmocx = False
        cmax = False
        cmhp = False
        cmlp = False
        cmra = True
        cmdhere = False
        nd = False
        pdv = False
        sit = True
        ardrb = False
        link = True
        rsa = False
        order = 1
        sis = &H20
        mci = "500"
        link = False
        msd = "400"
        nssm = False
        nunism = False
        nsmmp = False
        sml = False
        nc = False
        nsmh = False
        nf = False
        nr = False
        nsmpl = False
        nsmmsupl = False
        ncg = False
        nsmsf = False
        nsmmd = False
        nsmmpt = False
        nsmmm = False
        nrdm = False
        nfm = False
        smmc = False
        nsmnp = False
        nsmcp = False
        nnc = False
        nsf = False
        ntcm = False
        ntid = False
        ebt = True
        ltb = False
        ntot = False
        HideClock = False
        mw = &H9A
        sd = "M/d/yyyy"
        ld = "dddd, MMMM dd, yyyy"
        tf = "h:mm:ss tt"
        dgpo = False
        drt = False
        dtm = False
        dsr = False
        dc = False
        ni = False
        ForceGuest = False
        nsct = False
        nht = False
        ' nrch = False goes through this file's setter, so NoRecentDocsHistory is deleted, not set
        ' to 0.
        nrch = False
        crdoe = False
        dcmd = 0
        DisableMSI = 0
        cs = False
        nwk = False
        sm = False
        dpdc = False
        nad = False
        ntc = False
        nbc = False
        menuband = False
        nfmn = False
        ndao = False
        nwu = False
        dia = False
        dcp = False
        ' download = False writes an explicit 0 to value 1803, because its setter never deletes.
        download = False
        ncp = False
        ' fccp = 2 hits the delete branch, so ForceClassicControlPanel is removed rather than
        ' stored.
        fccp = 2
        npmc = False
        nfo = False
        ' forcenotbeshow = False writes CheckedValue = 1, and that value is then read back as
        ' False.
        forcenotbeshow = False
        nfa = False
        nst = False
        ndcpl = False
        ndsp = False
        ntt = False
        ndbp = False
        ndssp = False
        ' ssa = False deletes ScreenSaveActive, and the getter's fallback of 1 then reads it as
        ' False.
        ssa = False
        ndap = False
        nvsc = False
        ncc = False
        nsc = False
        nca = False
        nckni = False
        ' ssis = 0 stores a 0, because only the value 2 deletes ScreenSaveActive's companion
        ' ScreenSaverIsSecure.
        ssis = 0
        arpa = False
        anp = False
        arp = False
        arwc = False
        spad = False
        afd = False
        afn = False
        afwu = False
        nsi = False
        nap = False
        ndp = False
        ' Drive and RestrictRun members are reset here and again in the second pass for
        ' RestrictRun only.
        Drive.nd = 0
        Drive.nvod = 0
        RestrictRun.dr = False
        RestrictRun.rr = False
        '==================================
        alluser = True
        ' Second pass: detectuser runs again after alluser becomes True, so the following subset
        ' writes under that setting.
        detectuser()

        ' This batch repeats only part of the first list. nvsc, ncc, nsc, fccp, ssis and
        ' forcenotbeshow from this file are not reset here, and neither are most of the first
        ' batch's numeric and string defaults.
        nss = False
        npb = False
        nfmru = False
        nrs = False
        nldsc = False
        ' AutoPlay values are reset again in this pass, using the same numbers as the first pass.
        AutoPlay.ndtar = &H95
        AutoPlay.ndar = 0
        nvcm = False
        ecm = False
        nssm = False
        nunism = False
        nsmmp = False
        sml = False
        nc = False
        nsmh = False
        nf = False
        nr = False
        nsmpl = False
        nsmmsupl = False
        nsmsf = False
        ncg = False
        nsmmd = False
        nsmmpt = False
        nsmmm = False
        nrdm = False
        nfm = False
        smmc = False
        nsmnp = False
        nsmcp = False
        nnc = False
        nsf = False
        ntcm = False
        ntid = False
        ltb = False
        ntot = False
        HideClock = False
        nd = False
        ni = False
        nsct = False
        nrch = False
        crdoe = False
        cs = False
        nwk = False
        sm = False
        dpdc = False
        nad = False
        ntc = False
        nbc = False
        nwu = False
        ' As in the first pass, download = False writes 0 rather than deleting the value.
        download = False
        ncp = False
        npmc = False
        nfo = False
        nfa = False
        nst = False
        ndcpl = False
        ndsp = False
        ntt = False
        ndbp = False
        ndssp = False
        ssa = False
        ndap = False
        nca = False
        nckni = False
        arpa = False
        anp = False
        arp = False
        arwc = False
        spad = False
        afd = False
        afn = False
        afwu = False
        nsi = False
        nap = False
        ndp = False
        RestrictRun.dr = False
        RestrictRun.rr = False
        '==================================
        alluser = temp
        ' Runs only after alluser has been restored, so Main.detect reads the settings under the
        ' caller's original choice.
        Main.detect()
        ' Shows a message once both passes and the re-detection have finished. The text comes from
        ' Str(2).
        MessageBox.Show(Str(2))
    End Sub
End Module
End Namespace
