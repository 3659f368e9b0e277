Namespace c
    ''' <summary>
    ''' What is wrong with an input, shown by ErrorNotifier as its text.
    ''' </summary>
    Public Enum ErrorKind
        None
        NotFound
        Empty
        Invalid
        NothingSelected
    End Enum
End Namespace
