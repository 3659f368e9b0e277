Namespace c.f
    ''' <summary>
    ''' How a host shows its main form: independent_window is a top-level window of its own.
    ''' </summary>
    Public Enum DisplayMode
        independent_window
    End Enum
End Namespace
