Namespace Shell.Interop
    ''' <summary>
    ''' Interface ids of the shell's COM objects.
    ''' </summary>
    Public NotInheritable Class NativeGuids
        Private Sub New()
        End Sub

        Public Shared ReadOnly IID_IExtractIcon As New Guid("000214FA-0000-0000-C000-000000000046")
        Public Shared ReadOnly IID_IShellFolder As New Guid("000214E6-0000-0000-C000-000000000046")
        Public Shared ReadOnly IID_IShellFolder2 As New Guid("93F2F68C-1D1B-11D3-A30E-00C04F79ABD1")
    End Class
End Namespace
