Namespace Shell.a.a
    ''' <summary>
    ''' OpenProcess access rights.
    ''' </summary>
    <Flags()>
    Public Enum ProcessAccess
        VMOperation = &H8
        VMRead = &H10
        SetQuota = &H100
        AllAccess = &H1F0FFF
        QueryInformation = &H400
        QueryLimitedInformation = &H1000
    End Enum
End Namespace
