' Tray icon style bit flags; distinct powers of two combine with Or.
Namespace App
<Flags()> _
Public Enum TrayIconStyles
    Plain = 1
    Bordered = 2
    Shaded = 4
End Enum
End Namespace
