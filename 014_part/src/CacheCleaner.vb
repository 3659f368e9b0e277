''' <summary>
''' Empties the system file cache: Windows is asked to trim the cache's working set to nothing
''' (kernel32 SetSystemFileCacheSize with -1, -1), which needs the quota privilege.
''' </summary>
Friend Class CacheCleaner
    Private Declare Function SetSystemFileCacheSize Lib "kernel32" (ByVal minimumSize As IntPtr, ByVal maximumSize As IntPtr, ByVal flags As Integer) As Boolean

    ''' <summary>
    ''' Turns on the privilege the clearing needs. False when this process cannot have it; the
    ''' cache cannot be cleared then.
    ''' </summary>
    Public Function SetRAMEnable() As Boolean
        Try
            ListViewHelper.EnablePrivilege("SeIncreaseQuotaPrivilege")
            Return True
        Catch ex As ComponentModel.Win32Exception
            Return False
        End Try
    End Function

    Public Sub ClearCache()
        SetSystemFileCacheSize(New IntPtr(-1), New IntPtr(-1), 0)
    End Sub
End Class
