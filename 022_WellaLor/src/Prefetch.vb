Imports WellaLor.Tweaks

''' <summary>
''' Integer tweak for EnablePrefetcher; the number passes through as is rather than being mapped to
''' a Boolean like most tweaks elsewhere.
''' </summary>
Friend NotInheritable Class PrefetcherTweak
    Inherits Tweak(Of Integer)

    ''' <summary>
    ''' If the helper hands back something CInt cannot convert, such as non-numeric text, the getter
    ''' throws InvalidCastException.
    ''' </summary>
    Public Overrides Property Value() As Integer
        Get
            ' The read passes 0 and 3 alongside the default of 0; the setter passes any integer
            ' through unchanged.
            Return CInt(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", 0, 0, 3, False))
        End Get
        Set(ByVal value As Integer)
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", value, False, Nothing)
        End Set
    End Property

End Class

''' <summary>
''' Integer tweak for EnableSuperfetch, a sibling of EnablePrefetcher under the same key; the two
''' values are read and written independently.
''' </summary>
Friend NotInheritable Class SuperfetchTweak
    Inherits Tweak(Of Integer)

    Public Overrides Property Value() As Integer
        Get
            ' Same value pattern as EnablePrefetcher, under the same PrefetchParameters key.
            Return CInt(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", 0, 0, 3, False))
        End Get
        Set(ByVal value As Integer)
            ' Setting this touches only EnableSuperfetch, even though EnablePrefetcher sits under
            ' the same PrefetchParameters key.
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", value, False, Nothing)
        End Set
    End Property

End Class
