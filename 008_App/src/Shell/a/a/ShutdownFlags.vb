Namespace Shell.a.a
    ''' <summary>
    ''' How Windows is left: the ExitWindowsEx flags, plus suspend and hibernate.
    ''' </summary>
    <Flags()>
    Public Enum ShutdownFlags
        LogOff = 0
        Shutdown = 1
        Reboot = 2
        ''' <summary>
        ''' EWX_FORCE: programs are closed without asking; also the force argument of a suspend.
        ''' </summary>
        ExitApplicationFirst = 4
        PowerOff = 8
        ''' <summary>
        ''' EWX_FORCEIFHUNG: programs that do not answer are closed.
        ''' </summary>
        ForceIfHung = &H10
        ''' <summary>
        ''' Suspend and Hibernate go to SetSystemPowerState instead of ExitWindowsEx.
        ''' </summary>
        Suspend = &H10000
        Hibernate = &H20000
    End Enum
End Namespace
