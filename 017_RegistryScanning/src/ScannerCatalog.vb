''' <summary>
''' The scanners the quick cleaner runs. Their items are the traces that 024's fast cleanup cleans
''' (each named by that window's row tag), grouped by where they come from.
''' </summary>
Friend NotInheritable Class ScannerCatalog
    Private Sub New()
    End Sub

    Public Shared Function GetScanners() As Scanner()
        Return New Scanner() {
            New Scanner("Windows", "Temp", "Log", "Recent", "Registry", "WER", "WERU"),
            New Scanner("InternetExplorer", "History", "InternetCache", "Cookie")}
    End Function
End Class
