Imports WellaLor.Tweaks

#If False Then
''' <summary>
''' Integer tweak for NtfsMftZoneReservation under Control\FileSystem; unlike the Memory Management
''' integer tweaks, both its read and its write pass False.
''' </summary>
Friend NotInheritable Class NtfsMftZoneTweak
    Inherits Tweak(Of Integer)

    Public Overrides Property Value() As Integer
        Get
            ' The setter passes the integer straight through; 0 and 4 are given only on the read.
            Return CInt(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsMftZoneReservation", 0, 0, 4, False))
        End Get
        Set(ByVal value As Integer)
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsMftZoneReservation", value, False, Nothing)
        End Set
    End Property

End Class
#End If

''' <summary>
''' Checked means 8.3 short-name creation is switched off, because the value is a Disable flag; a
''' missing value reads as 0 and so shows unchecked.
''' </summary>
Friend NotInheritable Class Ntfs8dot3Tweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            'HKLM\System\CurrentControlSet\Control\FileSystem\NtfsDisable8dot3NameCreation
            Return RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsDisable8dot3NameCreation", 0) > 0
        End Get
        Set(ByVal Value As Boolean)
            ' A stored 2 or 3 also reads checked through the > 0 test, but saving True passes 1,
            ' so a round trip replaces either with 1.
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsDisable8dot3NameCreation", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class

#If False Then
''' <summary>
''' Checked means the Disable flag for last-access updates is set, with the same 1/0 pattern as
''' Ntfs8dot3Tweak.
''' </summary>
Friend NotInheritable Class NtfsLastAccessTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' A missing value reads as 0, so last-access updates show as not disabled.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsDisableLastAccessUpdate", 0) > 0
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsDisableLastAccessUpdate", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class

''' <summary>
''' Boolean tweak for NtfsDisableCompression, so checked turns compression off, not on.
''' </summary>
Friend NotInheritable Class NtfsCompressionTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' A missing value reads as 0, so the box shows unchecked until True is saved.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsDisableCompression", 0) > 0
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsDisableCompression", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class
#End If

#If False Then
''' <summary>
''' The NTFS Disable* tweaks are inverted: checked means the feature is turned off.
''' </summary>
Friend NotInheritable Class NtfsEncryptionTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' Any positive value, such as 1 or 2, reads checked here, which means encryption is
            ' turned off.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsDisableEncryption", 0) > 0
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsDisableEncryption", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class
#End If

''' <summary>
''' Unlike the Disable* tweaks above, checked means the paging file is encrypted.
''' </summary>
Friend NotInheritable Class NtfsPagingFileEncryptTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' A missing NtfsEncryptPagingFile reads as 0, so the box shows unchecked until True is
            ' saved.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsEncryptPagingFile", 0) > 0
        End Get
        Set(ByVal Value As Boolean)
            ' Passes 1 for True and 0 for False, the same pair as the Disable* tweaks, so only the
            ' meaning of checked differs.
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Control\FileSystem", "NtfsEncryptPagingFile", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class
