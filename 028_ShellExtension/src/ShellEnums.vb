''' <summary>
''' Holds three enums. In the ShellFlags bit set, Standard (71) is Read+Write+Execute+Temporary and
''' Everything (127) combines all seven flags.
''' </summary>
Friend Enum Phase
    Idle = 0
    Starting = 1
    Running = 2
    Paused = 3
    Stopping = 4
    Stopped = 5
End Enum

Friend Enum Level
    Low = 0
    Medium = 1
    High = 2
End Enum

<Flags()>
Friend Enum ShellFlags
    None = 0
    Read = 1
    Write = 2
    Execute = 4
    Hidden = 8
    SystemFile = 16
    Archive = 32
    Temporary = 64
    Standard = 71
    Everything = 127
End Enum
