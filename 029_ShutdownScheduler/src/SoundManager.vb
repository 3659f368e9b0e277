Imports System.Media

''' <summary>
''' Plays the notifier's sound (WAV), from a file or a stream, once or over and over; one sound at
''' a time.
''' </summary>
Friend NotInheritable Class SoundManager
    Private Shared _player As SoundPlayer

    Private Sub New()
    End Sub

    Public Shared Sub Play(ByVal file As String, ByVal repeat As Boolean)
        Start(New SoundPlayer(file), repeat)
    End Sub

    Public Shared Sub Play(ByVal sound As IO.Stream, ByVal repeat As Boolean)
        Start(New SoundPlayer(sound), repeat)
    End Sub

    Private Shared Sub Start(ByVal player As SoundPlayer, ByVal repeat As Boolean)
        [Stop]()
        _player = player
        If repeat Then _player.PlayLooping() Else _player.Play()
    End Sub

    Public Shared Sub [Stop]()
        If _player Is Nothing Then Return
        _player.Stop()
        _player.Dispose()
        _player = Nothing
    End Sub

    ''' <summary>
    ''' True from Play until Stop.
    ''' </summary>
    Public Shared Function IsPlaying() As Boolean
        Return _player IsNot Nothing
    End Function
End Class
