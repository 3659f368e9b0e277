Namespace Shell.a.a
    ''' <summary>
    ''' A virtual-key code, as Keys holds it in its low byte.
    ''' </summary>
    Public Enum VirtualKey
        None = 0
    End Enum
End Namespace
