Namespace Shell.a.a
    ''' <summary>
    ''' The MOD_* modifiers of a hot key.
    ''' </summary>
    <Flags()>
    Public Enum HotKeyModifiers
        Alt = 1
        Ctrl = 2
        Shift = 4
        Win = 8
    End Enum
End Namespace
