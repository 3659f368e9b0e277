Imports WellaLor.Tweaks

#If False Then
''' <summary>
''' Integer tweak for the CDFS CacheSize value; each access goes straight to the registry, with no
''' field holding the number.
''' </summary>
Friend NotInheritable Class CdfsCacheSizeTweak
    Inherits Tweak(Of Integer)

    Public Overrides Property Value() As Integer
        Get
            'HKLM\SYSTEM\CurrentControlSet\Control\FileSystem\CDFS\CacheSize
            Return CInt(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\FileSystem\CDFS", "CacheSize", 0, 0, Integer.MaxValue, True))
        End Get
        Set(ByVal value As Integer)
            ' Passes True and 0, the same flag pair as the read.
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\FileSystem\CDFS", "CacheSize", value, True, 0)
        End Set
    End Property
End Class

''' <summary>
''' Reads and writes Prefetch under the same CDFS key as CacheSize with an identical argument
''' pattern, so only the value name differs between the two classes.
''' </summary>
Friend NotInheritable Class CdfsPrefetchTweak
    Inherits Tweak(Of Integer)

    Public Overrides Property Value() As Integer
        Get
            'HKLM\SYSTEM\CurrentControlSet\Control\FileSystem\CDFS\Prefetch
            Return CInt(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\FileSystem\CDFS", "Prefetch", 0, 0, Integer.MaxValue, True))
        End Get
        Set(ByVal value As Integer)
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\FileSystem\CDFS", "Prefetch", value, True, 0)
        End Set
    End Property
End Class
#End If

''' <summary>
''' Integer tweak for SecondLevelDataCache under Memory Management; both accessors go to the
''' registry each time, since the class keeps no field of its own.
''' </summary>
Friend NotInheritable Class SecondLevelCacheTweak
    Inherits Tweak(Of Integer)

    ''' <summary>
    ''' CInt turns the Object the helper returns into an Integer, so a result CInt cannot convert,
    ''' such as non-numeric text, throws InvalidCastException here.
    ''' </summary>
    Public Overrides Property Value() As Integer
        Get
            ' The read passes True, but the setter below passes False and Nothing.
            Return CInt(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management", "SecondLevelDataCache", 0, 0, Integer.MaxValue, True))
        End Get
        Set(ByVal value As Integer)
            ' The value goes to the helper as typed, with no check in this class against the 0 and
            ' Integer.MaxValue pair given on the read.
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management", "SecondLevelDataCache", value, False, Nothing)
        End Set
    End Property
End Class

#If False Then
''' <summary>
''' Shares the Memory Management key with SecondLevelCacheTweak, but passes True and 0 on the write
''' where that class passes False and Nothing.
''' </summary>
Friend NotInheritable Class IoPageLockLimitTweak
    Inherits Tweak(Of Integer)

    Public Overrides Property Value() As Integer
        Get
            ' The read and the write both pass True with 0.
            Return CInt(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management", "IoPageLockLimit", 0, 0, Integer.MaxValue, True))
        End Get
        Set(ByVal value As Integer)
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management", "IoPageLockLimit", value, True, 0)
        End Set
    End Property
End Class

''' <summary>
''' Boolean tweak stored as a word rather than a number: the WOW DefaultSeparateVDM value holds
''' "yes" or "no".
''' </summary>
Friend NotInheritable Class SeparateVdmTweak
    Inherits Tweak(Of Boolean)

    ''' <summary>
    ''' Example: a stored "Yes" equals "yes" when case is ignored and reads True, while any other
    ''' text, such as "y" or "1", reads False.
    ''' </summary>
    Public Overrides Property Value() As Boolean
        Get
            ' A case-insensitive compare, so "YES" or "Yes" reads true. A missing value reads as
            ' "no".
            Return String.Compare(CStr(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\WOW", "DefaultSeparateVDM", "no")), "yes", True) = 0
        End Get
        Set(ByVal value As Boolean)
            ' Writes the lowercase strings "yes" and "no".
            RegistryHelper2.SetRegValue(value, RegistryHelper2.CurrentControlSetKey & "Control\WOW", "DefaultSeparateVDM", "yes", "no", RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property
End Class
#End If

''' <summary>
''' Boolean tweak over a 1/0 number under OptimalLayout; unlike most tweaks here, an absent value
''' counts as checked.
''' </summary>
Friend NotInheritable Class AutoLayoutTweak
    Inherits Tweak(Of Boolean)

    ''' <summary>
    ''' The &gt; 0 test means any positive number reads True, so a stored 5 shows checked even
    ''' though the setter only ever passes 1 for True.
    ''' </summary>
    Public Overrides Property Value() As Boolean
        Get
            ' A missing value reads as 1, so auto layout shows as enabled until a 0 is written.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OptimalLayout", "EnableAutoLayout", 1) > 0

        End Get
        Set(ByVal value As Boolean)
            ' Passes 1 and 0 after the value name, matching the > 0 test in the getter, so 0 is
            ' the only one of the pair that reads as unchecked.
            RegistryHelper2.SetRegValue(value, RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows\CurrentVersion\OptimalLayout", "EnableAutoLayout", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property
End Class
