Namespace Shell.Interop
    ''' <summary>
    ''' ole32: COM start for the thread, and unloading the COM libraries no longer in use.
    ''' </summary>
    Public NotInheritable Class OleNative
        Private Sub New()
        End Sub

        Public Declare Function CoInitialize Lib "ole32" (ByVal reserved As IntPtr) As Integer
        Public Declare Sub CoFreeUnusedLibraries Lib "ole32" ()
    End Class
End Namespace
