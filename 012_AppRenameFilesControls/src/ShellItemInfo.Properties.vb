''' <summary>
''' The media properties the common columns show, read through the spare keys in their order.
''' </summary>
Partial Friend NotInheritable Class ShellItemInfo

    Public ReadOnly Property musicTitle As String
        Get
            CheckColumnValue(PropertyKeys.SpareKeyB, _music_title)
            Return _music_title
        End Get
    End Property
    Private _music_title As String = Nothing

    Public ReadOnly Property musicArtist As String
        Get
            CheckColumnValue(PropertyKeys.SpareKeyF, _music_artist)
            Return _music_artist
        End Get
    End Property
    Private _music_artist As String = Nothing

    Public ReadOnly Property musicTrackno As Integer
        Get
            CheckColumnValue(PropertyKeys.SpareKeyH, _music_trackno)
            Return _music_trackno
        End Get
    End Property
    Private _music_trackno As Integer = -1

    Public ReadOnly Property bitRate As Integer
        Get
            CheckColumnValue(PropertyKeys.SpareKeyI, _bit_rate)
            Return _bit_rate
        End Get
    End Property
    Private _bit_rate As Integer = -1

    Public ReadOnly Property pcitureTaken As Date
        Get
            CheckColumnValue(PropertyKeys.SpareKeyR, _picture_taken)
            Return _picture_taken
        End Get
    End Property
    Private _picture_taken As Date = Nothing

    Public ReadOnly Property pictureDimension As String
        Get
            CheckColumnValue(PropertyKeys.SpareKeyS, _picture_dimension)
            Return _picture_dimension
        End Get
    End Property
    Private _picture_dimension As String = Nothing

    Partial Private NotInheritable Class PropertyKeys
        ''' <summary>
        ''' A key from its text, "{format id} number"; blank text gives a blank key.
        ''' </summary>
        Private Shared Function CreateKey(ByVal text As String) As PropertyKey
            Dim key As PropertyKey
            Dim space As Integer = text.LastIndexOf(" "c)
            If space > 0 Then
                key.FormatId = New Guid(text.Substring(0, space))
                key.PropertyId = CInt(text.Substring(space + 1))
            End If
            Return key
        End Function
    End Class
End Class
