Namespace Shell.a.a
    ''' <summary>
    ''' SHChangeNotify item kinds.
    ''' </summary>
    Public Enum ShellChangeFlags
        SHCNF_IDLIST = 0
        SHCNF_PATHW = 5
    End Enum
End Namespace
