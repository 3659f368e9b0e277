''' <summary>
''' How the shell shows a drive: its caption and icon.
''' </summary>
Friend Class DriveItem
    Private ReadOnly _drive As String

    Public Sub New(ByVal drive As String)
        _drive = drive
    End Sub

    ''' <summary>
    ''' The shell's type name with the letter, as "Local Disk (K:)"; the letter alone when the
    ''' shell gives no name.
    ''' </summary>
    Public ReadOnly Property Caption As String
        Get
            Dim name As String = New ShellFileInfo(_drive & "\").DisplayName
            Return If(String.IsNullOrEmpty(name), _drive, name & " (" & _drive & ")")
        End Get
    End Property

    ''' <summary>
    ''' The shell's icon of the drive, or the system's default one when the shell has none.
    ''' </summary>
    Public Function GetIcon(ByVal large As Boolean) As Icon
        Return If(New ShellFileInfo(_drive & "\").Icon(large), SystemIcons.WinLogo)
    End Function
End Class
