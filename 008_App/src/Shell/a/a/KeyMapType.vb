Namespace Shell.a.a
    ''' <summary>
    ''' MapVirtualKey translations.
    ''' </summary>
    Public Enum KeyMapType
        MAPVK_VK_TO_CHAR = 2
    End Enum
End Namespace
