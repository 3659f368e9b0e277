Namespace Shell.a.a
    ''' <summary>
    ''' SHChangeNotify events.
    ''' </summary>
    Public Enum ShellChangeEvent
        SHCNE_DRIVEREMOVED = &H80
        SHCNE_DRIVEADD = &H100
        SHCNE_ASSOCCHANGED = &H8000000
    End Enum
End Namespace
