''' <summary>
''' Names three option choices, numbered 0, 1 and 2 by default.
''' </summary>
Friend Enum OptionKind
    First
    Second
    Third
End Enum
