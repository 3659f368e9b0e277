Imports Microsoft.Win32

Partial Friend NotInheritable Class ComponentHostControl2

    Private Sub OnClearTraces(sender As Object, e As EventArgs)
        Dim key As RegistryKey = RegistryHelper.OpenKey(RegistryHelper2.UserRoot & "Software\Microsoft\Windows\CurrentVersion\Explorer", True)

        ' DeleteSubKey with False does not throw on a missing key, but it only removes keys that
        ' have no subkeys.
        key.DeleteSubKey("ComDlg32\LastVisitedMRU", False)

        Try
            ' DeleteSubKeyTree throws when the key is missing, so errors are ignored here.
            key.DeleteSubKeyTree("ComDlg32\OpenSaveMRU")
        Catch
        End Try

        Try
            key.OpenSubKey("CopyMoveTo", True).DeleteValue("LastFolder", False)
        Catch
        End Try

        Try
            key.DeleteSubKeyTree("RecentDocs")
        Catch
        End Try


        key.DeleteSubKey("RunMRU", False)

        key.OpenSubKey("TrayNotify", True).DeleteValue("IconStreams", False)
        key.OpenSubKey("TrayNotify", True).DeleteValue("PastIconsStream", False)

        RegistryHelper2.DeleteKeyTree(RegistryHelper2.UserRoot & "Software\Microsoft\Internet Explorer\TypedURLs")
        RegistryHelper2.DeleteKeyTree(RegistryHelper2.UserRoot & "Software\Microsoft\Conferencing\UI\CallMRU")
    End Sub

    Private Sub OnShowHistory(sender As Object, e As EventArgs)
        If historyForm Is Nothing Then
            ' A single dialog instance is created on first use and reused for every later open.
            historyForm = New HistoryDialog()
        End If

        historyForm.ShowDialog()
    End Sub

End Class
