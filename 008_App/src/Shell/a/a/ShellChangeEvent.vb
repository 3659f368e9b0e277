Namespace Shell.a.a
    ''' <summary>
    ''' SHChangeNotify events.
    ''' </summary>
    Public Enum ShellChangeEvent
        SHCNE_ASSOCCHANGED = &H8000000
    End Enum
End Namespace
