' Names of the values stored under the program's settings key.
Namespace ScreenSaverRandomizer

    Enum Setting
        ScreenSavers
        SelectedScreenSavers
        NextScreenSavers
        Interval
        Random
    End Enum
End Namespace
