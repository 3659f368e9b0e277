Imports System.IO

Namespace BrokenShortcuts
    ''' <summary>
    ''' The rest of JunkFileScanner: its lists, its view and the search.
    ''' </summary>
    Partial Friend Class JunkFileScanner
        ''' <summary>
        ''' The entries "pattern:description=True/False".
        ''' </summary>
        Private fileTypeList As String()
        ''' <summary>
        ''' The patterns of the entries that are on, in lower case.
        ''' </summary>
        Private scanPatterns As String() = New String() {}
        Private junkView As JunkFileView
        Friend scanZeroFiles As Boolean

        ''' <summary>
        ''' A file is junk when its path in lower case fits a pattern, or, with scanZeroFiles, when
        ''' it is empty.
        ''' </summary>
        Private Sub ScanFolder(ByVal dir As String)
            If Me.isCancelled OrElse Me.ShouldSkipFolder(dir) Then Return
            Try
                For Each filepath As String In Directory.GetFiles(dir)
                    Dim size As Long = New FileInfo(filepath).Length
                    If Not (Me.IsScanExtension(filepath.ToLower) OrElse (Me.scanZeroFiles AndAlso size = 0)) Then Continue For
                    If Me.ShouldSkipFile(filepath) Then Continue For
                    Me.AddResult(New FilePathSize(filepath, size))
                    Me.totalSize += size
                Next
                For Each subfolder As String In Directory.GetDirectories(dir)
                    Me.ScanFolder(subfolder)
                Next
            Catch
            End Try
        End Sub
    End Class
End Namespace
