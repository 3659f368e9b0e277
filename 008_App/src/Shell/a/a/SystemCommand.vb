Namespace Shell.a.a
    ''' <summary>
    ''' WM_SYSCOMMAND commands.
    ''' </summary>
    Public Enum SystemCommand
        SC_MINIMIZE = &HF020
        SC_CLOSE = &HF060
    End Enum
End Namespace
