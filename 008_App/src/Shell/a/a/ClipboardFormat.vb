Namespace Shell.a.a
    ''' <summary>
    ''' Standard clipboard formats.
    ''' </summary>
    Public Enum ClipboardFormat As Integer
        None = 0
        CF_HDROP = 15
        CF_UNICODETEXT = 13
    End Enum
End Namespace
