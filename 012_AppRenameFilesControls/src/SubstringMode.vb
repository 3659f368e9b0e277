''' <summary>
''' Where a substring is taken; values 0 to 2 are persisted as integers.
''' </summary>
Friend Enum SubstringMode
    FromStart = 0
    FromEnd = 1
    Custom = 2
End Enum
