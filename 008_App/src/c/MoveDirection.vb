Namespace c
    ''' <summary>
    ''' Where an item of a list or tree is moved.
    ''' </summary>
    Public Enum MoveDirection
        Up
        Down
        Left
        Right
    End Enum
End Namespace
