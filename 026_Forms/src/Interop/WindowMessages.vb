Namespace MineLor.Interop
    ''' <summary>
    ''' Window handles with a meaning of their own: Broadcast reaches every top-level window.
    ''' </summary>
    Friend Enum HWND
        Broadcast = &HFFFF
    End Enum

    ''' <summary>
    ''' SETTINGCHANGE tells the windows that a system setting changed.
    ''' </summary>
    Friend Enum WM
        SETTINGCHANGE = &H1A
    End Enum

    ''' <summary>
    ''' SendMessageTimeout's flags: Normal lets the sender handle other messages while it waits.
    ''' </summary>
    Friend Enum SMTO
        Normal = 0
    End Enum
End Namespace
