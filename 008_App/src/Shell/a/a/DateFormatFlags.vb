Namespace Shell.a.a
    ''' <summary>
    ''' EnumDateFormatsEx formats.
    ''' </summary>
    Public Enum DateFormatFlags
        DATE_LONGDATE = 2
    End Enum
End Namespace
