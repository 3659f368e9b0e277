Friend Enum ServiceStartupType As Integer
    Boot = &H0
    System = &H1
    Automatic = &H2
    Manual = &H3
    Disabled = &H4
    AutomaticDelayed = &H5
End Enum
