' Five consecutive states, numbered 0 through 4, as plain integers.
Namespace App.ExplorerPolicies
Friend Enum PolicyState
    Value0 = 0
    Value1 = 1
    Value2 = 2
    Value3 = 3
    Value4 = 4
End Enum
End Namespace
