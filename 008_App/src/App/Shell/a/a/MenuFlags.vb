Namespace App.Shell.a.a
    ''' <summary>
    ''' MF_* flags of the menu functions.
    ''' </summary>
    <Flags()>
    Public Enum MenuFlags
        [String] = 0
        Grayed = 1
        Checked = 8
        Popup = &H10
        Separator = &H800
        ByPosition = &H400
    End Enum
End Namespace
