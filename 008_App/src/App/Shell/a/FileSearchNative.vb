Imports App.Shell.a.b

Namespace App.Shell.a
    ''' <summary>
    ''' kernel32's folder search.
    ''' </summary>
    Public NotInheritable Class FileSearchNative
        Private Sub New()
        End Sub

        Public Shared ReadOnly InvalidHandle As New IntPtr(-1)

        Public Declare Unicode Function FindFirstFile Lib "kernel32" Alias "FindFirstFileW" (ByVal pattern As String, ByRef data As FindFileData) As IntPtr
        Public Declare Unicode Function FindNextFile Lib "kernel32" Alias "FindNextFileW" (ByVal handle As IntPtr, ByRef data As FindFileData) As Boolean
        Public Declare Function FindClose Lib "kernel32" (ByVal handle As IntPtr) As Boolean
    End Class
End Namespace
