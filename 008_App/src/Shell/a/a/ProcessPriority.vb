Namespace Shell.a.a
    ''' <summary>
    ''' The ShowWindow commands, also the window style of a started program.
    ''' </summary>
    Public Enum ProcessPriority
        SW_HIDE = 0
        Normal = 1
        SW_SHOWMINIMIZED = 2
        SW_SHOWMAXIMIZED = 3
        SW_SHOWNOACTIVATE = 4
        SW_SHOW = 5
    End Enum
End Namespace
