Namespace Shell
    ''' <summary>
    ''' Native device paths, as "\Device\HarddiskVolume1\Windows", to drive paths.
    ''' </summary>
    Public NotInheritable Class DevicePathConverter
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The path with its device replaced by the drive that maps to it; unchanged when no drive
        ''' does.
        ''' </summary>
        Public Shared Function ConvertFromNtPath(ByVal path As String) As String
            For Each drive As String In Environment.GetLogicalDrives()
                ' Only lettered drives map devices; Mono lists mount points such as "/".
                If Not drive.EndsWith(":\") Then Continue For
                Dim letter As String = drive.Substring(0, 2)
                Dim buffer As String = New String(ChrW(0), 1024)
                If KernelNative.QueryDosDevice(letter, buffer, buffer.Length) = 0 Then Continue For
                Dim device As String = buffer.Remove(buffer.IndexOf(ChrW(0))) & "\"
                If path.StartsWith(device, StringComparison.OrdinalIgnoreCase) Then Return letter & path.Substring(device.Length - 1)
            Next
            Return path
        End Function
    End Class
End Namespace
