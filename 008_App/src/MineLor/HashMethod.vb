' Lists checksum and hash algorithms under fixed numeric codes 0 to 6.
Namespace MineLor

    Public Enum HashMethod
        Adler = 0
        CRC = 1
        MD5 = 2
        SHA1 = 3
        SHA256 = 4
        SHA384 = 5
        SHA512 = 6
    End Enum

End Namespace
