''' <summary>
''' In the order of the case combo's items, which CaseRenamingControl casts to these values.
''' </summary>
Friend Enum CaseMode
    Lower
    Upper
    FirstLetter
    EachWord
    Invert
    Random
End Enum
