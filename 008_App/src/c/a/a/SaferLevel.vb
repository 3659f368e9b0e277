Namespace c.a.a
    ''' <summary>
    ''' The SAFER levels a program can be run at (advapi32 SAFER_LEVELID_* values).
    ''' </summary>
    Public Enum SaferLevel
        SAFER_LEVELID_UNTRUSTED = &H1000
        SAFER_LEVELID_CONSTRAINED = &H10000
        SAFER_LEVELID_NORMALUSER = &H20000
    End Enum
End Namespace
