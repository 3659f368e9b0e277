Namespace Shell.Interop
    ''' <summary>
    ''' ole32: COM start for the thread.
    ''' </summary>
    Public NotInheritable Class OleNative
        Private Sub New()
        End Sub

        Public Declare Function CoInitialize Lib "ole32" (ByVal reserved As IntPtr) As Integer
    End Class
End Namespace
