' Three integer enums; PolicyFlags is a bit set with composite members.
Namespace App.ExplorerPolicies
Friend Enum PolicyOption
    Value0 = 0
    Value1 = 1
    Value2 = 2
    Value3 = 3
End Enum
Friend Enum PolicyMode
    Value0 = 0
    Value1 = 1
    Value2 = 2
End Enum
<Flags()> _
Friend Enum PolicyFlags
    Value0 = 0
    Value1 = 1
    Value2 = 2
    Value4 = 4
    Value8 = 8
    ''' <summary>
    ''' Value15 combines 1, 2, 4 and 8; Value8Alt repeats Value8's number.
    ''' </summary>
    Value15 = 15
    Value14 = 14
    Value12 = 12
    Value8Alt = 8
    Value7 = 7
    Value3Alt = 3
End Enum
End Namespace
