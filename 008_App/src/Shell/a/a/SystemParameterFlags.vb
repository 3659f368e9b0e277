Namespace Shell.a.a
    ''' <summary>
    ''' SystemParametersInfo update flags.
    ''' </summary>
    <Flags()>
    Public Enum SystemParameterFlags
        None = 0
        SPIF_UPDATEINIFILE = 1
    End Enum
End Namespace
