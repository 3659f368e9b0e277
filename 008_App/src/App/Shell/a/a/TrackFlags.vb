Namespace App.Shell.a.a
    ''' <summary>
    ''' TrackPopupMenuEx flags.
    ''' </summary>
    <Flags()>
    Public Enum TrackFlags
        None = 0
        NoNotify = &H80
        ReturnCommand = &H100
    End Enum
End Namespace
