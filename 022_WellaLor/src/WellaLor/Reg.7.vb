Imports Microsoft.Win32

Namespace WellaLor
Partial Public Module Reg
#Region "Hardware"
    ''' <summary>
    ''' The name of the first display adapter.
    ''' </summary>
    Public ReadOnly Property agp() As String
        Get
            Return getvalue(controlset & "Control\Class\{4D36E968-E325-11CE-BFC1-08002BE10318}\0000", "DriverDesc", "")
        End Get
    End Property
    Public ReadOnly Property dxv() As String
        Get
            Return getvalue(hklmsw & "Microsoft\DirectX", "Version", "")
        End Get
    End Property
    ''' <summary>
    ''' The driver shows its overclocking page only when CoolBits is 3.
    ''' </summary>
    Public Property nvidiaoc() As Boolean
        Get
            Return getvalue(hklmsw & "NVIDIA Corporation\Global\NVTweak", "CoolBits", 0) = 3
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hklmsw & "NVIDIA Corporation\Global\NVTweak", "CoolBits", 3)
            Else
                delvalue(hklmsw & "NVIDIA Corporation\Global\NVTweak", "CoolBits")
            End If
        End Set
    End Property
    Public Property fxoc() As Boolean
        Get
            Return getvalue(fxtools, "CompleteRegistration", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(fxtools, "CompleteRegistration", 1)
            Else
                delvalue(fxtools, "CompleteRegistration")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The DirectDraw and Direct3D switches: True writes 1, False deletes the value.
    ''' </summary>
    Public Property dxdmmx() As Boolean
        Get
            Return getflag(directdraw, "DisableMMX")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, directdraw, "DisableMMX")
        End Set
    End Property
    Public Property dxdagp() As Boolean
        Get
            Return getflag(directdraw, "DisableAGPSupport")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, directdraw, "DisableAGPSupport")
        End Set
    End Property
    Public Property dxdws() As Boolean
        Get
            Return getflag(directdraw, "DisableWiderSurfaces")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, directdraw, "DisableWiderSurfaces")
        End Set
    End Property
    Public Property dxdi() As Boolean
        Get
            Return getflag(directdraw, "DisableInactivate")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, directdraw, "DisableInactivate")
        End Set
    End Property
    Public Property dxeps() As Boolean
        Get
            Return getflag(directdraw, "EnablePrintScreen")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, directdraw, "EnablePrintScreen")
        End Set
    End Property
    Public Property dxsfr() As Boolean
        Get
            Return getflag(directdraw, "ShowFrameRate")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, directdraw, "ShowFrameRate")
        End Set
    End Property
    Public Property dxdnsl() As Boolean
        Get
            Return getflag(directdraw, "DisableNoSysLock")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, directdraw, "DisableNoSysLock")
        End Set
    End Property
    Public Property dxfnsl() As Boolean
        Get
            Return getflag(directdraw, "ForceNoSysLock")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, directdraw, "ForceNoSysLock")
        End Set
    End Property
    Public Property dxeo() As Boolean
        Get
            Return getflag(directdraw, "EmulationOnly")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, directdraw, "EmulationOnly")
        End Set
    End Property
    Public Property dxddp2() As Boolean
        Get
            Return getflag(hklmsw & "Microsoft\Direct3D", "DisableDP2")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, hklmsw & "Microsoft\Direct3D", "DisableDP2")
        End Set
    End Property
    Public Property dxso() As Boolean
        Get
            Return getflag(hklmsw & "Microsoft\Direct3D\Drivers", "SoftwareOnly")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, hklmsw & "Microsoft\Direct3D\Drivers", "SoftwareOnly")
        End Set
    End Property
    Public Property eblba() As Boolean
        Get
            Return getflag(controlset & "Services\Atapi\Parameters", "EnableBigLba")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, controlset & "Services\Atapi\Parameters", "EnableBigLba")
        End Set
    End Property
    ''' <summary>
    ''' True leaves the network work to the processor on the board: the card's task offload is off.
    ''' </summary>
    Public Property dtol() As Boolean
        Get
            Return getflag(controlset & "Services\Tcpip\Parameters", "DisableTaskOffload")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, controlset & "Services\Tcpip\Parameters", "DisableTaskOffload")
        End Set
    End Property
    ''' <summary>
    ''' A missing value means AutoRun is on, so both states are written.
    ''' </summary>
    Public Property cdar() As Boolean
        Get
            Return getvalue(controlset & "Services\Cdrom", "AutoRun", 1) = 1
        End Get
        Set(ByVal value As Boolean)
            Registry.SetValue(controlset & "Services\Cdrom", "AutoRun", If(value, 1, 0))
        End Set
    End Property
    Public Property usbar() As Boolean
        Get
            Return getvalue(controlset & "Services\usbstor", "AutoRun", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            Registry.SetValue(controlset & "Services\usbstor", "AutoRun", If(value, 1, 0))
        End Set
    End Property
    Public Property ncb() As Boolean
        Get
            Return getflag(policiesexplorer, "NoCDBurning")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "NoCDBurning")
        End Set
    End Property
#End Region
#Region "Security"
    Public Property efs() As Boolean
        Get
            Return getflag(hklmsw & "Microsoft\Windows NT\CurrentVersion\EFS", "EfsConfiguration")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, hklmsw & "Microsoft\Windows NT\CurrentVersion\EFS", "EfsConfiguration")
        End Set
    End Property
    ''' <summary>
    ''' The Group Policy snap-in may not be run in MMC.
    ''' </summary>
    Public Property dgpo() As Boolean
        Get
            Return getflag(hkcu & "Software\Policies\Microsoft\MMC\{8FC0B734-A0E1-11D1-A7D3-0000F87571E3}", "Restrict_Run")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, hkcu & "Software\Policies\Microsoft\MMC\{8FC0B734-A0E1-11D1-A7D3-0000F87571E3}", "Restrict_Run")
        End Set
    End Property
    Public Property drt() As Boolean
        Get
            Return getflag(hkcu & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableRegistryTools")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, hkcu & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableRegistryTools")
        End Set
    End Property
    Public Property dtm() As Boolean
        Get
            Return getflag(hkcu & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableTaskMgr")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, hkcu & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableTaskMgr")
        End Set
    End Property
    Public Property dsr() As Boolean
        Get
            Return getflag(hklmsw & "Policies\Microsoft\Windows NT\SystemRestore", "DisableSR")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, hklmsw & "Policies\Microsoft\Windows NT\SystemRestore", "DisableSR")
        End Set
    End Property
    Public Property dc() As Boolean
        Get
            Return getflag(hklmsw & "Policies\Microsoft\Windows NT\SystemRestore", "DisableConfig")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, hklmsw & "Policies\Microsoft\Windows NT\SystemRestore", "DisableConfig")
        End Set
    End Property
    ''' <summary>
    ''' No user tracking.
    ''' </summary>
    Public Property ni() As Boolean
        Get
            Return getflag(policiesexplorer, "NoInstrumentation")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "NoInstrumentation")
        End Set
    End Property
    ''' <summary>
    ''' Inverted: ForceGuest 0 gives the full security of files and shares; a missing value is 1.
    ''' </summary>
    Public Property ForceGuest() As Boolean
        Get
            Return getvalue(controlset & "Control\Lsa", "ForceGuest", 1) = 0
        End Get
        Set(ByVal value As Boolean)
            Registry.SetValue(controlset & "Control\Lsa", "ForceGuest", If(value, 0, 1))
        End Set
    End Property
    Public Property nsct() As Boolean
        Get
            Return getflag(policiesexplorer, "NoSecurityTab")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "NoSecurityTab")
        End Set
    End Property
    Public Property nht() As Boolean
        Get
            Return getflag(policiesexplorer, "NoHardwareTab")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "NoHardwareTab")
        End Set
    End Property
    ''' <summary>
    ''' The classic shell has no common tasks pane.
    ''' </summary>
    Public Property cs() As Boolean
        Get
            Return getflag(policiesexplorer, "ClassicShell")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "ClassicShell")
        End Set
    End Property
    Public Property nsd() As Boolean
        Get
            Return getflag(policiesexplorer, "NoSharedDocuments")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "NoSharedDocuments")
        End Set
    End Property
    Public Property nrf() As Boolean
        Get
            Return getflag(policiesexplorer, "NoRecycleFiles")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "NoRecycleFiles")
        End Set
    End Property
    Public Property nwk() As Boolean
        Get
            Return getflag(policiesexplorer, "NoWinKeys")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "NoWinKeys")
        End Set
    End Property
    ''' <summary>
    ''' smbin maps both Windows keys to nothing; the map is read at the next start.
    ''' </summary>
    Public Property sm() As Boolean
        Get
            Dim map As Byte() = TryCast(getvalue(controlset & "Control\Keyboard Layout", "Scancode Map", Nothing), Byte())
            Return map IsNot Nothing AndAlso map.SequenceEqual(smbin)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(controlset & "Control\Keyboard Layout", "Scancode Map", smbin)
            Else
                delvalue(controlset & "Control\Keyboard Layout", "Scancode Map")
            End If
        End Set
    End Property
    Public Property dpdc() As Boolean
        Get
            Return getflag(policiesexplorer, "DisablePersonalDirChange")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "DisablePersonalDirChange")
        End Set
    End Property
    Public Property ntc() As Boolean
        Get
            Return getflag(policiesexplorer, "NoToolbarCustomize")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "NoToolbarCustomize")
        End Set
    End Property
    Public Property nbc() As Boolean
        Get
            Return getflag(policiesexplorer, "NoBandCustomize")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "NoBandCustomize")
        End Set
    End Property
    ''' <summary>
    ''' Without its server the Menu Band class makes no menu bars, in windows and the Start menu:
    ''' the server key is renamed with a trailing "-" (as the New menu switches ShellNew off).
    ''' </summary>
    Public Property menuband() As Boolean
        Get
            Return openkey(menubandkey & "-", False) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim from As String = If(value, menubandkey, menubandkey & "-"), [to] As String = If(value, menubandkey & "-", menubandkey)
            Dim source As RegistryKey = openkey(from, False)
            If source Is Nothing Then Exit Property
            Dim target As RegistryKey = createkey([to])
            For Each name As String In source.GetValueNames
                target.SetValue(name, source.GetValue(name, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames), source.GetValueKind(name))
            Next
            delkeytree(from)
        End Set
    End Property
    Public Property nfmn() As Boolean
        Get
            Return getflag(policiesexplorer, "NoFileMenu")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "NoFileMenu")
        End Set
    End Property
    Public Property ndao() As Boolean
        Get
            Return getflag(controlset & "Control\Lsa", "NoDefaultAdminOwner")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, controlset & "Control\Lsa", "NoDefaultAdminOwner")
        End Set
    End Property
    Public Property nwu() As Boolean
        Get
            Return getflag(policiesexplorer, "NoWindowsUpdate")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, policiesexplorer, "NoWindowsUpdate")
        End Set
    End Property
    ''' <summary>
    ''' Programs built on Internet Explorer go through a proxy that does not exist (PanelSecurity's
    ''' tip); the user may put another address in ProxyServer.
    ''' </summary>
    Public Property dia() As Boolean
        Get
            Return getvalue(hkcu & "Software\Microsoft\Windows\CurrentVersion\Internet Settings", "ProxyEnable", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Registry.SetValue(hkcu & "Software\Microsoft\Windows\CurrentVersion\Internet Settings", "ProxyServer", "1.1.1.1:1111")
                Registry.SetValue(hkcu & "Software\Microsoft\Windows\CurrentVersion\Internet Settings", "ProxyEnable", 1)
            Else
                Registry.SetValue(hkcu & "Software\Microsoft\Windows\CurrentVersion\Internet Settings", "ProxyEnable", 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The connection settings (and so the proxy) cannot be changed.
    ''' </summary>
    Public Property dcp() As Boolean
        Get
            Return getflag(hkcu & "Software\Policies\Microsoft\Internet Explorer\Control Panel", "Connection Settings")
        End Get
        Set(ByVal value As Boolean)
            setflag(value, hkcu & "Software\Policies\Microsoft\Internet Explorer\Control Panel", "Connection Settings")
        End Set
    End Property
    ''' <summary>
    ''' 0 allows CMD and batch files, 1 blocks both, 2 blocks CMD only; 0 deletes the value.
    ''' </summary>
    Public Property dcmd() As Integer
        Get
            Return getvalue(hkcu & "Software\Policies\Microsoft\Windows\System", "DisableCMD", 0, 0, 2)
        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                delvalue(hkcu & "Software\Policies\Microsoft\Windows\System", "DisableCMD")
            Else
                Registry.SetValue(hkcu & "Software\Policies\Microsoft\Windows\System", "DisableCMD", value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' 0 allows Windows Installer, 1 for administrators only, 2 never; 0 deletes the value.
    ''' </summary>
    Public Property DisableMSI() As Integer
        Get
            Return getvalue(hklmsw & "Policies\Microsoft\Windows\Installer", "DisableMSI", 0, 0, 2)
        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                delvalue(hklmsw & "Policies\Microsoft\Windows\Installer", "DisableMSI")
            Else
                Registry.SetValue(hklmsw & "Policies\Microsoft\Windows\Installer", "DisableMSI", value)
            End If
        End Set
    End Property
#End Region
#Region "Information"
    Public Property ro() As String
        Get
            Return getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion", "RegisteredOwner", "")
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion", "RegisteredOwner", value)
        End Set
    End Property
    Public Property rorg() As String
        Get
            Return getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion", "RegisteredOrganization", "")
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion", "RegisteredOrganization", value)
        End Set
    End Property
    Public Property pid() As String
        Get
            Return getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion", "ProductId", "")
        End Get
        Set(ByVal value As String)
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion", "ProductId", value)
        End Set
    End Property
#End Region
    ''' <summary>
    ''' The current user on the Welcome screen; like guest, a missing value reads as shown.
    ''' </summary>
    Public Property user() As Boolean
        Get
            Return getvalue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", currentuser, 1) = 1
        End Get
        Set(ByVal value As Boolean)
            Registry.SetValue(hklmsw & "Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", currentuser, If(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' The rule of the policy flags: only a stored 1 is on; on writes 1, off deletes the value.
    ''' </summary>
    Private Function getflag(ByVal key As String, ByVal name As String) As Boolean
        Return getvalue(key, name, 0) = 1
    End Function
    Private Sub setflag(ByVal value As Boolean, ByVal key As String, ByVal name As String)
        If value Then
            Registry.SetValue(key, name, 1)
        Else
            delvalue(key, name)
        End If
    End Sub
    Private directdraw As String = hklmsw & "Microsoft\DirectDraw"
    Private fxtools As String = hklmsw & "3dfx Interactive\3dfx Tools\Installed\Tools\{AB040305-8AA1-11D2-8DD1-00104BB5EAD6}"
    Private menubandkey As String = hklmsw & "Classes\CLSID\{5b4dae26-b807-11d0-9815-00c04fd91972}\InProcServer32"
End Module
End Namespace
