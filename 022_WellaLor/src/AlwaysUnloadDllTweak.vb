' Treats the mere presence of the Explorer AlwaysUnloadDll key under the local-machine software
' root as the setting. The getter only checks that the key exists, and the setter creates the key
' for True or deletes it for False, so no value inside the key matters.
Imports WellaLor.Tweaks

Friend NotInheritable Class AlwaysUnloadDllTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            Return RegistryHelper.KeyExists(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\Explorer\AlwaysUnloadDll")
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                RegistryHelper2.CreateKey(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\Explorer\AlwaysUnloadDll", True)
            Else
                RegistryHelper2.DeleteKey(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\Explorer\AlwaysUnloadDll")
            End If
        End Set
    End Property
End Class
