''' <summary>
''' The wipe methods, stored by number: quick delete, zeros, random data, US DoD (zeros, FF,
''' random).
''' </summary>
Friend Enum Level
    First
    Second
    Third
    Fourth
End Enum
