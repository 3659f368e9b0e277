''' <summary>
''' The drive letters in use and the free ones.
''' </summary>
Friend NotInheritable Class DriveLetters
    Private Sub New()
    End Sub

    ''' <summary>
    ''' The letters in use, as "K".
    ''' </summary>
    Public Shared Function GetUsed() As String()
        Dim mask As Integer = KernelNative.GetLogicalDrives()
        Return (From i In Enumerable.Range(0, 26) Where (mask And (1 << i)) <> 0 Select letter = ChrW(AscW("A"c) + i).ToString()).ToArray()
    End Function

    Public Shared Function GetAvailable() As Char()
        Dim mask As Integer = KernelNative.GetLogicalDrives()
        Return (From i In Enumerable.Range(0, 26) Where (mask And (1 << i)) = 0 Select ChrW(AscW("A"c) + i)).ToArray()
    End Function
End Class
