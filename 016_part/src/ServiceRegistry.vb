Imports Microsoft.Win32

Friend Module ServiceRegistry
    Public ServicesRegistryPath As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services"
    Public ServicesRootKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services")

    Private Function GetStartType(ByVal serviceName As String) As Integer
        Dim key As RegistryKey = ServicesRootKey.OpenSubKey(serviceName)
        If key Is Nothing Then
            Return -1
        End If
        Dim startType As Integer
        If key.GetValueKind("Start") = RegistryValueKind.DWord Then
            startType = CInt(key.GetValue("Start"))
            If startType > 5 Then startType = 5
        Else
            startType = 5
        End If

        Return startType
    End Function

    Private Sub SetStartType(ByVal serviceName As String, ByVal disable As Boolean, ByVal startType As Integer)
        Dim key As RegistryKey = ServicesRootKey.OpenSubKey(serviceName, True)
        If key Is Nothing Then Return
        If disable Then
            key.SetValue("Start", 4)
        Else
            key.SetValue("Start", startType)
        End If
    End Sub

    Public Function GetAlerterStartType() As Integer
        Return GetStartType("Alerter")
    End Function
    Public Sub SetAlerterStartType(ByVal value As Integer)
        SetStartType("Alerter", value <> 0, 4)
    End Sub
    Public Function GetAlgStartType() As Integer
        Return GetStartType("ALG")
    End Function
    Public Sub SetAlgStartType(ByVal value As Integer)
        SetStartType("ALG", value <> 0, 3)
    End Sub
    Public Function GetAppMgmtStartType() As Integer
        Return GetStartType("AppMgmt")
    End Function
    Public Sub SetAppMgmtStartType(ByVal value As Integer)
        SetStartType("AppMgmt", value <> 0, 3)
    End Sub
    Public Function GetAudioSrvStartType() As Integer
        Return GetStartType("AudioSrv")
    End Function
    Public Sub SetAudioSrvStartType(ByVal value As Integer)
        SetStartType("AudioSrv", value <> 0, 2)
    End Sub
    Public Function GetBitsStartType() As Integer
        Return GetStartType("BITS")
    End Function
    Public Sub SetBitsStartType(ByVal value As Integer)
        SetStartType("BITS", value <> 0, 3)
    End Sub
    Public Function GetBrowserStartType() As Integer
        Return GetStartType("Browser")
    End Function
    Public Sub SetBrowserStartType(ByVal value As Integer)
        SetStartType("Browser", value <> 0, 2)
    End Sub
    Public Function GetCiSvcStartType() As Integer
        Return GetStartType("CiSvc")
    End Function
    Public Sub SetCiSvcStartType(ByVal value As Integer)
        SetStartType("CiSvc", value <> 0, 3)
    End Sub
    Public Function GetClipSrvStartType() As Integer
        Return GetStartType("ClipSrv")
    End Function
    Public Sub SetClipSrvStartType(ByVal value As Integer)
        SetStartType("ClipSrv", value <> 0, 4)
    End Sub
    Public Function GetComSysAppStartType() As Integer
        Return GetStartType("COMSysApp")
    End Function
    Public Sub SetComSysAppStartType(ByVal value As Integer)
        SetStartType("COMSysApp", value <> 0, 3)
    End Sub
    Public Function GetCryptSvcStartType() As Integer
        Return GetStartType("CryptSvc")
    End Function
    Public Sub SetCryptSvcStartType(ByVal value As Integer)
        SetStartType("CryptSvc", value <> 0, 2)
    End Sub
    Public Function GetDcomLaunchStartType() As Integer
        Return GetStartType("DcomLaunch")
    End Function
    Public Sub SetDcomLaunchStartType(ByVal value As Integer)
        SetStartType("DcomLaunch", value <> 0, 2)
    End Sub
    Public Function GetDhcpStartType() As Integer
        Return GetStartType("Dhcp")
    End Function
    Public Sub SetDhcpStartType(ByVal value As Integer)
        SetStartType("Dhcp", value <> 0, 2)
    End Sub
    Public Function GetDmAdminStartType() As Integer
        Return GetStartType("dmadmin")
    End Function
    Public Sub SetDmAdminStartType(ByVal value As Integer)
        SetStartType("dmadmin", value <> 0, 3)
    End Sub
    Public Function GetDmServerStartType() As Integer
        Return GetStartType("dmserver")
    End Function
    Public Sub SetDmServerStartType(ByVal value As Integer)
        SetStartType("dmserver", value <> 0, 2)
    End Sub
    Public Function GetDnscacheStartType() As Integer
        Return GetStartType("Dnscache")
    End Function
    Public Sub SetDnscacheStartType(ByVal value As Integer)
        SetStartType("Dnscache", value <> 0, 2)
    End Sub
    Public Function GetEhRecvrStartType() As Integer
        Return GetStartType("ehRecvr")
    End Function
    Public Sub SetEhRecvrStartType(ByVal value As Integer)
        SetStartType("ehRecvr", value <> 0, 2)
    End Sub
    Public Function GetEhSchedStartType() As Integer
        Return GetStartType("ehSched")
    End Function
    Public Sub SetEhSchedStartType(ByVal value As Integer)
        SetStartType("ehSched", value <> 0, 2)
    End Sub
    Public Function GetErSvcStartType() As Integer
        Return GetStartType("ERSvc")
    End Function
    Public Sub SetErSvcStartType(ByVal value As Integer)
        SetStartType("ERSvc", value <> 0, 2)
    End Sub
    Public Function GetEventlogStartType() As Integer
        Return GetStartType("Eventlog")
    End Function
    Public Sub SetEventlogStartType(ByVal value As Integer)
        SetStartType("Eventlog", value <> 0, 2)
    End Sub
    Public Function GetEventSystemStartType() As Integer
        Return GetStartType("EventSystem")
    End Function
    Public Sub SetEventSystemStartType(ByVal value As Integer)
        SetStartType("EventSystem", value <> 0, 3)
    End Sub
    Public Function GetFastUserSwitchingCompatibilityStartType() As Integer
        Return GetStartType("FastUserSwitchingCompatibility")
    End Function
    Public Sub SetFastUserSwitchingCompatibilityStartType(ByVal value As Integer)
        SetStartType("FastUserSwitchingCompatibility", value <> 0, 2)
    End Sub
    Public Function GetHelpSvcStartType() As Integer
        Return GetStartType("helpsvc")
    End Function
    Public Sub SetHelpSvcStartType(ByVal value As Integer)
        SetStartType("helpsvc", value <> 0, 2)
    End Sub
    Public Function GetHidServStartType() As Integer
        Return GetStartType("HidServ")
    End Function
    Public Sub SetHidServStartType(ByVal value As Integer)
        SetStartType("HidServ", value <> 0, 4)
    End Sub
    Public Function GetHttpFilterStartType() As Integer
        Return GetStartType("HTTPFilter")
    End Function
    Public Sub SetHttpFilterStartType(ByVal value As Integer)
        SetStartType("HTTPFilter", value <> 0, 3)
    End Sub
    Public Function GetImapiServiceStartType() As Integer
        Return GetStartType("ImapiService")
    End Function
    Public Sub SetImapiServiceStartType(ByVal value As Integer)
        SetStartType("ImapiService", value <> 0, 3)
    End Sub
    Public Function GetLanmanServerStartType() As Integer
        Return GetStartType("lanmanserver")
    End Function
    Public Sub SetLanmanServerStartType(ByVal value As Integer)
        SetStartType("lanmanserver", value <> 0, 2)
    End Sub
    Public Function GetLanmanWorkstationStartType() As Integer
        Return GetStartType("lanmanworkstation")
    End Function
    Public Sub SetLanmanWorkstationStartType(ByVal value As Integer)
        SetStartType("lanmanworkstation", value <> 0, 2)
    End Sub
    Public Function GetLmHostsStartType() As Integer
        Return GetStartType("LmHosts")
    End Function
    Public Sub SetLmHostsStartType(ByVal value As Integer)
        SetStartType("LmHosts", value <> 0, 2)
    End Sub
    Public Function GetMessengerStartType() As Integer
        Return GetStartType("Messenger")
    End Function
    Public Sub SetMessengerStartType(ByVal value As Integer)
        SetStartType("Messenger", value <> 0, 4)
    End Sub
    Public Function GetMhnStartType() As Integer
        Return GetStartType("MHN")
    End Function
    Public Sub SetMhnStartType(ByVal value As Integer)
        SetStartType("MHN", value <> 0, 3)
    End Sub
    Public Function GetMnmSvcStartType() As Integer
        Return GetStartType("mnmsrvc")
    End Function
    Public Sub SetMnmSvcStartType(ByVal value As Integer)
        SetStartType("mnmsrvc", value <> 0, 3)
    End Sub
    Public Function GetMsdtcStartType() As Integer
        Return GetStartType("MSDTC")
    End Function
    Public Sub SetMsdtcStartType(ByVal value As Integer)
        SetStartType("MSDTC", value <> 0, 3)
    End Sub
    Public Function GetMsiServerStartType() As Integer
        Return GetStartType("MSIServer")
    End Function
    Public Sub SetMsiServerStartType(ByVal value As Integer)
        SetStartType("MSIServer", value <> 0, 3)
    End Sub
    Public Function GetNetDdeStartType() As Integer
        Return GetStartType("NetDDE")
    End Function
    Public Sub SetNetDdeStartType(ByVal value As Integer)
        SetStartType("NetDDE", value <> 0, 4)
    End Sub
    Public Function GetNetDdeDsdmStartType() As Integer
        Return GetStartType("NetDDEdsdm")
    End Function
    Public Sub SetNetDdeDsdmStartType(ByVal value As Integer)
        SetStartType("NetDDEdsdm", value <> 0, 4)
    End Sub
    Public Function GetNetlogonStartType() As Integer
        Return GetStartType("Netlogon")
    End Function
    Public Sub SetNetlogonStartType(ByVal value As Integer)
        SetStartType("Netlogon", value <> 0, 3)
    End Sub
    Public Function GetNetmanStartType() As Integer
        Return GetStartType("Netman")
    End Function
    Public Sub SetNetmanStartType(ByVal value As Integer)
        SetStartType("Netman", value <> 0, 3)
    End Sub
    Public Function GetNlaStartType() As Integer
        Return GetStartType("Nla")
    End Function
    Public Sub SetNlaStartType(ByVal value As Integer)
        SetStartType("Nla", value <> 0, 3)
    End Sub
    Public Function GetNtLmSspStartType() As Integer
        Return GetStartType("NtLmSsp")
    End Function
    Public Sub SetNtLmSspStartType(ByVal value As Integer)
        SetStartType("NtLmSsp", value <> 0, 3)
    End Sub
    Public Function GetNtmsSvcStartType() As Integer
        Return GetStartType("NtmsSvc")
    End Function
    Public Sub SetNtmsSvcStartType(ByVal value As Integer)
        SetStartType("NtmsSvc", value <> 0, 3)
    End Sub
    Public Function GetPlugPlayStartType() As Integer
        Return GetStartType("PlugPlay")
    End Function
    Public Sub SetPlugPlayStartType(ByVal value As Integer)
        SetStartType("PlugPlay", value <> 0, 2)
    End Sub
    Public Function GetPolicyAgentStartType() As Integer
        Return GetStartType("PolicyAgent")
    End Function
    Public Sub SetPolicyAgentStartType(ByVal value As Integer)
        SetStartType("PolicyAgent", value <> 0, 2)
    End Sub
    Public Function GetProtectedStorageStartType() As Integer
        Return GetStartType("ProtectedStorage")
    End Function
    Public Sub SetProtectedStorageStartType(ByVal value As Integer)
        SetStartType("ProtectedStorage", value <> 0, 2)
    End Sub
    Public Function GetRasAutoStartType() As Integer
        Return GetStartType("RasAuto")
    End Function
    Public Sub SetRasAutoStartType(ByVal value As Integer)
        SetStartType("RasAuto", value <> 0, 3)
    End Sub
    Public Function GetRasManStartType() As Integer
        Return GetStartType("RasMan")
    End Function
    Public Sub SetRasManStartType(ByVal value As Integer)
        SetStartType("RasMan", value <> 0, 3)
    End Sub
    Public Function GetRdSessMgrStartType() As Integer
        Return GetStartType("RDSessMgr")
    End Function
    Public Sub SetRdSessMgrStartType(ByVal value As Integer)
        SetStartType("RDSessMgr", value <> 0, 3)
    End Sub
    Public Function GetRemoteAccessStartType() As Integer
        Return GetStartType("RemoteAccess")
    End Function
    Public Sub SetRemoteAccessStartType(ByVal value As Integer)
        SetStartType("RemoteAccess", value <> 0, 4)
    End Sub
    Public Function GetRemoteRegistryStartType() As Integer
        Return GetStartType("RemoteRegistry")
    End Function
    Public Sub SetRemoteRegistryStartType(ByVal value As Integer)
        SetStartType("RemoteRegistry", value <> 0, 2)
    End Sub
    Public Function GetRpcLocatorStartType() As Integer
        Return GetStartType("RpcLocator")
    End Function
    Public Sub SetRpcLocatorStartType(ByVal value As Integer)
        SetStartType("RpcLocator", value <> 0, 3)
    End Sub
    Public Function GetRpcSsStartType() As Integer
        Return GetStartType("RpcSs")
    End Function
    Public Sub SetRpcSsStartType(ByVal value As Integer)
        SetStartType("RpcSs", value <> 0, 2)
    End Sub
    Public Function GetRsvpStartType() As Integer
        Return GetStartType("RSVP")
    End Function
    Public Sub SetRsvpStartType(ByVal value As Integer)
        SetStartType("RSVP", value <> 0, 3)
    End Sub
    Public Function GetSamSsStartType() As Integer
        Return GetStartType("SamSs")
    End Function
    Public Sub SetSamSsStartType(ByVal value As Integer)
        SetStartType("SamSs", value <> 0, 2)
    End Sub
    Public Function GetSCardSvrStartType() As Integer
        Return GetStartType("SCardSvr")
    End Function
    Public Sub SetSCardSvrStartType(ByVal value As Integer)
        SetStartType("SCardSvr", value <> 0, 3)
    End Sub
    Public Function GetScheduleStartType() As Integer
        Return GetStartType("Schedule")
    End Function
    Public Sub SetScheduleStartType(ByVal value As Integer)
        SetStartType("Schedule", value <> 0, 2)
    End Sub
    Public Function GetSeclogonStartType() As Integer
        Return GetStartType("seclogon")
    End Function
    Public Sub SetSeclogonStartType(ByVal value As Integer)
        SetStartType("seclogon", value <> 0, 2)
    End Sub
    Public Function GetSensStartType() As Integer
        Return GetStartType("SENS")
    End Function
    Public Sub SetSensStartType(ByVal value As Integer)
        SetStartType("SENS", value <> 0, 2)
    End Sub
    Public Function GetSharedAccessStartType() As Integer
        Return GetStartType("SharedAccess")
    End Function
    Public Sub SetSharedAccessStartType(ByVal value As Integer)
        SetStartType("SharedAccess", value <> 0, 2)
    End Sub
    Public Function GetShellHwDetectionStartType() As Integer
        Return GetStartType("ShellHWDetection")
    End Function
    Public Sub SetShellHwDetectionStartType(ByVal value As Integer)
        SetStartType("ShellHWDetection", value <> 0, 2)
    End Sub
    Public Function GetSpoolerStartType() As Integer
        Return GetStartType("Spooler")
    End Function
    Public Sub SetSpoolerStartType(ByVal value As Integer)
        SetStartType("Spooler", value <> 0, 2)
    End Sub
    Public Function GetSrServiceStartType() As Integer
        Return GetStartType("srservice")
    End Function
    Public Sub SetSrServiceStartType(ByVal value As Integer)
        SetStartType("srservice", value <> 0, 2)
    End Sub
    Public Function GetSsdpSrvStartType() As Integer
        Return GetStartType("SSDPSRV")
    End Function
    Public Sub SetSsdpSrvStartType(ByVal value As Integer)
        SetStartType("SSDPSRV", value <> 0, 3)
    End Sub
    Public Function GetStiSvcStartType() As Integer
        Return GetStartType("stisvc")
    End Function
    Public Sub SetStiSvcStartType(ByVal value As Integer)
        SetStartType("stisvc", value <> 0, 3)
    End Sub
    Public Function GetSwPrvStartType() As Integer
        Return GetStartType("SwPrv")
    End Function
    Public Sub SetSwPrvStartType(ByVal value As Integer)
        SetStartType("SwPrv", value <> 0, 3)
    End Sub
    Public Function GetSysmonLogStartType() As Integer
        Return GetStartType("SysmonLog")
    End Function
    Public Sub SetSysmonLogStartType(ByVal value As Integer)
        SetStartType("SysmonLog", value <> 0, 3)
    End Sub
    Public Function GetTapiSrvStartType() As Integer
        Return GetStartType("TapiSrv")
    End Function
    Public Sub SetTapiSrvStartType(ByVal value As Integer)
        SetStartType("TapiSrv", value <> 0, 3)
    End Sub
    Public Function GetTermServiceStartType() As Integer
        Return GetStartType("TermService")
    End Function
    Public Sub SetTermServiceStartType(ByVal value As Integer)
        SetStartType("TermService", value <> 0, 3)
    End Sub
    Public Function GetThemesStartType() As Integer
        Return GetStartType("Themes")
    End Function
    Public Sub SetThemesStartType(ByVal value As Integer)
        SetStartType("Themes", value <> 0, 2)
    End Sub
    Public Function GetTlntSvrStartType() As Integer
        Return GetStartType("TlntSvr")
    End Function
    Public Sub SetTlntSvrStartType(ByVal value As Integer)
        SetStartType("TlntSvr", value <> 0, 4)
    End Sub
    Public Function GetTrkWksStartType() As Integer
        Return GetStartType("TrkWks")
    End Function
    Public Sub SetTrkWksStartType(ByVal value As Integer)
        SetStartType("TrkWks", value <> 0, 2)
    End Sub
    Public Function GetUmw3StartType() As Integer
        Return GetStartType("UMW3")
    End Function
    Public Sub SetUmw3StartType(ByVal value As Integer)
        SetStartType("UMW3", value <> 0, 3)
    End Sub
    Public Function GetUpnpHostStartType() As Integer
        Return GetStartType("upnphost")
    End Function
    Public Sub SetUpnpHostStartType(ByVal value As Integer)
        SetStartType("upnphost", value <> 0, 3)
    End Sub
    Public Function GetUpsStartType() As Integer
        Return GetStartType("UPS")
    End Function
    Public Sub SetUpsStartType(ByVal value As Integer)
        SetStartType("UPS", value <> 0, 3)
    End Sub
    Public Function GetVssStartType() As Integer
        Return GetStartType("VSS")
    End Function
    Public Sub SetVssStartType(ByVal value As Integer)
        SetStartType("VSS", value <> 0, 3)
    End Sub
    Public Function GetW32TimeStartType() As Integer
        Return GetStartType("W32Time")
    End Function
    Public Sub SetW32TimeStartType(ByVal value As Integer)
        SetStartType("W32Time", value <> 0, 2)
    End Sub
    Public Function GetWebClientStartType() As Integer
        Return GetStartType("WebClient")
    End Function
    Public Sub SetWebClientStartType(ByVal value As Integer)
        SetStartType("WebClient", value <> 0, 2)
    End Sub
    Public Function GetWinmgmtStartType() As Integer
        Return GetStartType("winmgmt")
    End Function
    Public Sub SetWinmgmtStartType(ByVal value As Integer)
        SetStartType("winmgmt", value <> 0, 2)
    End Sub
    Public Function GetWmdmPmSnStartType() As Integer
        Return GetStartType("WmdmPmSN")
    End Function
    Public Sub SetWmdmPmSnStartType(ByVal value As Integer)
        SetStartType("WmdmPmSN", value <> 0, 3)
    End Sub
    Public Function GetWmiStartType() As Integer
        Return GetStartType("Wmi")
    End Function
    Public Sub SetWmiStartType(ByVal value As Integer)
        SetStartType("Wmi", value <> 0, 3)
    End Sub
    Public Function GetWmiApSrvStartType() As Integer
        Return GetStartType("WmiApSrv")
    End Function
    Public Sub SetWmiApSrvStartType(ByVal value As Integer)
        SetStartType("WmiApSrv", value <> 0, 3)
    End Sub
    Public Function GetWscSvcStartType() As Integer
        Return GetStartType("wscsvc")
    End Function
    Public Sub SetWscSvcStartType(ByVal value As Integer)
        SetStartType("wscsvc", value <> 0, 2)
    End Sub
    Public Function GetWuauServStartType() As Integer
        Return GetStartType("wuauserv")
    End Function
    Public Sub SetWuauServStartType(ByVal value As Integer)
        SetStartType("wuauserv", value <> 0, 2)
    End Sub
    Public Function GetWzcSvcStartType() As Integer
        Return GetStartType("WZCSVC")
    End Function
    Public Sub SetWzcSvcStartType(ByVal value As Integer)
        SetStartType("WZCSVC", value <> 0, 2)
    End Sub
    Public Function GetXmlProvStartType() As Integer
        Return GetStartType("xmlprov")
    End Function
    Public Sub SetXmlProvStartType(ByVal value As Integer)
        SetStartType("xmlprov", value <> 0, 3)
    End Sub
End Module
