Namespace Shell.Interop.Enums
    ''' <summary>
    ''' SHFileOperation flags.
    ''' </summary>
    <Flags()>
    Public Enum ShellFlags
        FOF_SILENT = &H4
        FOF_NOCONFIRMATION = &H10
        FOF_ALLOWUNDO = &H40
        FOF_NOCONFIRMMKDIR = &H200
        FOF_NOERRORUI = &H400
    End Enum
End Namespace
