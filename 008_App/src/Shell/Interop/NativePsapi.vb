Namespace Shell.Interop
    ''' <summary>
    ''' psapi: the image file of a process.
    ''' </summary>
    Public NotInheritable Class NativePsapi
        Private Sub New()
        End Sub

        Public Declare Unicode Function GetProcessImageFileName Lib "psapi" Alias "GetProcessImageFileNameW" (ByVal process As IntPtr, ByVal buffer As String, ByVal size As Integer) As Integer
        Public Declare Unicode Function GetModuleFileNameEx Lib "psapi" Alias "GetModuleFileNameExW" (ByVal process As IntPtr, ByVal hModule As IntPtr, ByVal buffer As String, ByVal size As Integer) As Integer
    End Class
End Namespace
