''' <summary>
''' Creates the shared StartupApplication and then either shows the main window or runs without it.
''' When the only argument is "/Auto", it loads the catalog's scanners, applies each item's Enabled
''' flag from the settings registry key and invokes every enabled item. Main must assign core before
''' LoadScanners runs, because LoadScanners reads Application.Settings.
''' </summary>
Friend NotInheritable Class Program

    Private Shared core As StartupApplication

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property Application As StartupApplication
        Get
            Return core
        End Get
    End Property

    <STAThread>
    Public Shared Sub Main(args As String())

        core = New StartupApplication(args, GetType(MainWindow), MineLor.WellaLor.ApplicationName.QuickCleaner)

        ' The comparison ignores case, so "/auto" also matches; any other argument count opens the
        ' window.
        If args.Length = 1 AndAlso [String].Compare(args(0), "/Auto", True) = 0 Then
            RunEnabled(LoadScanners())
            Return
        End If

        DirectCast(core, IApplicationRunner).Run()

    End Sub

    ''' <summary>
    ''' Runs every enabled item of the scanners.
    ''' </summary>
    Public Shared Sub RunEnabled(ByVal packs As Scanner())
        For Each pack As Scanner In packs
            For Each path As ScanItem In pack.GetPaths
                If path.IsEnabled Then
                    ' An exception from one item is discarded so the remaining items still run.
                    Try
                        path.Invoke()
                    Catch
                    End Try
                End If
            Next
        Next
    End Sub

    Public Shared Function LoadScanners() As Scanner()

        Dim packs As Scanner() = ScannerCatalog.GetScanners()

        ' Settings are read from Scanners\<scanner identifier>\<item identifier>; a missing key
        ' keeps the item's IsEnabled from the catalog.
        Dim scannerOptions As Microsoft.Win32.RegistryKey = Application.Settings.Key.OpenSubKey("Scanners")

        If Not scannerOptions Is Nothing Then
            For Each pack As Scanner In packs
                Dim packOptions As Microsoft.Win32.RegistryKey = scannerOptions.OpenSubKey(pack.GetIdentifier)
                If Not packOptions Is Nothing Then
                    For Each path As ScanItem In pack.GetPaths
                        Dim pathOptions As Microsoft.Win32.RegistryKey = packOptions.OpenSubKey(path.GetIdentifier)
                        If Not pathOptions Is Nothing Then
                            ' An item key without an Enabled value disables that item.
                            path.IsEnabled = RegistryHelper.GetValue(Of Boolean)(pathOptions, "Enabled", False)
                            pathOptions.Close()
                        End If
                    Next
                    packOptions.Close()
                End If
            Next
            scannerOptions.Close()
        End If

        Return packs

    End Function

End Class
