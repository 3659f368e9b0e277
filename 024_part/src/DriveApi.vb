''' <summary>
''' kernel32: hard links, and moves or deletions that wait for the next start of Windows.
''' </summary>
Friend NotInheritable Class DriveApi
    Private Sub New()
    End Sub

    Public Declare Unicode Function CreateHardLink Lib "kernel32" Alias "CreateHardLinkW" (ByVal fileName As String, ByVal existingFileName As String, ByVal securityAttributes As IntPtr) As Boolean
    Public Declare Unicode Function MoveFileEx Lib "kernel32" Alias "MoveFileExW" (ByVal existingFileName As String, ByVal newFileName As String, ByVal flags As Integer) As Boolean
End Class
