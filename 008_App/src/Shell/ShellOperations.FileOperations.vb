Imports Shell.a.b

Namespace Shell
    Partial Public NotInheritable Class ShellOperations
        Private Const FO_COPY As Integer = 2
        Private Const FO_DELETE As Integer = 3

        ''' <summary>
        ''' Deletes the file or folder through the shell; with FOF_ALLOWUNDO it goes to the Recycle
        ''' Bin.
        ''' </summary>
        Public Shared Sub ExploreFolder(ByVal path As String, ByVal flags As Interop.Enums.ShellFlags)
            RunFileOperation(FO_DELETE, New String() {path}, Nothing, flags)
        End Sub

        Public Shared Sub ExploreItemsWithOptions(ByVal paths() As String, ByVal flags As Interop.Enums.ShellFlags)
            RunFileOperation(FO_DELETE, paths, Nothing, flags)
        End Sub

        ''' <summary>
        ''' Copies the file or folder to dFile through the shell, which shows its progress and asks
        ''' as the flags allow.
        ''' </summary>
        Public Shared Sub LaunchWithVerb(ByVal sFile As String, ByVal dFile As String, ByVal flags As Interop.Enums.ShellFlags)
            RunFileOperation(FO_COPY, New String() {sFile}, dFile, flags)
        End Sub

        Public Shared Sub LaunchItemsWithVerb(ByVal sFiles() As String, ByVal dFile As String, ByVal flags As Interop.Enums.ShellFlags)
            RunFileOperation(FO_COPY, sFiles, dFile, flags)
        End Sub

        ''' <summary>
        ''' A cancelled operation throws OperationCanceledException; other failures throw through
        ''' RaiseError.
        ''' </summary>
        Private Shared Sub RunFileOperation(ByVal operation As Integer, ByVal sources() As String, ByVal destination As String, ByVal flags As Interop.Enums.ShellFlags)
            Dim data As New FileOperationData With {
                .Operation = operation,
                .From = String.Join(vbNullChar, sources) & vbNullChar & vbNullChar,
                .[To] = If(destination Is Nothing, Nothing, destination & vbNullChar & vbNullChar),
                .Flags = CShort(flags)}
            Dim result As Integer = Interop.NativeShell.SHFileOperation(data)
            If result <> 0 Then RaiseError(result)
            If data.AnyOperationsAborted Then RaiseError(1223)
        End Sub
    End Class
End Namespace
