Namespace MineLor.Interop.Enums
    ''' <summary>
    ''' Special folders, as SHGetSpecialFolderPath and SHGetSpecialFolderLocation number them.
    ''' </summary>
    Public Enum CSIDL
        CSIDL_DESKTOP = &H0
        CSIDL_WINDOWS = &H24
        CSIDL_PROGRAM_FILES = &H26
    End Enum
End Namespace
