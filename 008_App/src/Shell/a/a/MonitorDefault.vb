Namespace Shell.a.a
    ''' <summary>
    ''' What the MonitorFrom* functions return for a place on no monitor.
    ''' </summary>
    Public Enum MonitorDefault
        DefaultToNull = 0
        DefaultToPrimary = 1
        DefaultToNearest = 2
    End Enum
End Namespace
