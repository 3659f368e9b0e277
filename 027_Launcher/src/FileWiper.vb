Imports System.IO

''' <summary>
''' Overwrites a file's content in place and deletes it.
''' </summary>
Friend NotInheritable Class FileWiper
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Writes the pattern over the whole file, block after block (the last one cut to the
    ''' file's end), and flushes it to the disk.
    ''' </summary>
    Public Shared Sub Overwrite(ByVal path As String, ByVal pattern As Byte())
        Using stream As New FileStream(path, FileMode.Open, FileAccess.Write, FileShare.None)
            Dim remaining As Long = stream.Length
            Do While remaining > 0
                Dim count As Integer = CInt(Math.Min(remaining, pattern.Length))
                stream.Write(pattern, 0, count)
                remaining -= count
            Loop
            stream.Flush(True)
        End Using
    End Sub

    ''' <summary>
    ''' With renameFirst, the file first takes a random name in its folder, so the old name is
    ''' not left behind in the folder's entries.
    ''' </summary>
    Public Shared Sub DeleteFile(ByVal path As String, ByVal renameFirst As Boolean)
        If renameFirst Then
            Dim renamed As String = IO.Path.Combine(IO.Path.GetDirectoryName(path), IO.Path.GetRandomFileName())
            File.Move(path, renamed)
            path = renamed
        End If
        File.Delete(path)
    End Sub
End Class
