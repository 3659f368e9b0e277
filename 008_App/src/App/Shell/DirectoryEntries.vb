Imports System.IO
Imports App.Shell.a

Namespace App.Shell
    Partial Public NotInheritable Class DirectoryEntries
        ''' <summary>
        ''' Steps to the next entry of the kind asked for; "." and ".." are passed over.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            Do
                If Me.firstMove Then
                    Me.firstMove = False
                    Me.findHandle = FileSearchNative.FindFirstFile(Path.Combine(Me.directoryPath, "*"), Me.current)
                    If Me.findHandle = FileSearchNative.InvalidHandle Then Return False
                ElseIf Not FileSearchNative.FindNextFile(Me.findHandle, Me.current) Then
                    Return False
                End If
            Loop Until IsWanted()
            Return True
        End Function

        Private Function IsWanted() As Boolean
            If Me.current.FileName = "." OrElse Me.current.FileName = ".." Then Return False
            Dim isDirectory As Boolean = (Me.current.Attributes And FileAttributes.Directory) <> 0
            Select Case Me.kind
                Case EntryKind.Files : Return Not isDirectory
                Case EntryKind.Directories : Return isDirectory
                Case Else : Return True
            End Select
        End Function
    End Class
End Namespace
