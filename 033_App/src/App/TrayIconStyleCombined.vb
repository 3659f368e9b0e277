' Flag styles where Combined (3) is Plain Or Bordered, excluding Shaded.
Namespace App
<Flags()> _
Public Enum TrayIconStyleCombined
    Plain = 1
    Bordered = 2
    Shaded = 4
    Combined = 3
End Enum
End Namespace
