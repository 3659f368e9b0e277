Namespace Shell
    ''' <summary>
    ''' The Windows generations the suite tells apart; 0 is any other system.
    ''' </summary>
    Public Enum WindowsVersion
        Windows2000 = 1
        WindowsXP
        Windows2003
        WindowsVista
        Windows7
    End Enum
End Namespace
