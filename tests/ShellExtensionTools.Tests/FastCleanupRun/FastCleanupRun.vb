Imports Microsoft.Win32
Imports TestKit

''' <summary>
''' Keeps only the rows named on the command line checked, starts FastCleanup, presses OK once the
''' sizes show and prints the sizes before and after, one row a line.
''' </summary>
Module FastCleanupRun
    Sub Main(ByVal rows As String())
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SampleVendor\WellaLor\ContextMenu\Settings\FastCleanup")
        For Each row As String In {"Temp", "Log", "Recent", "History", "InternetCache", "Cookie", "Registry", "WER", "WERU"}
            key.SetValue(row, rows.Contains(row))
        Next
        Using run As New ProgramRun(Sub() CommandLineLauncher.Main(New String() {"/FastCleanup"}))
            Dim size As Func(Of String) = Function() run.Get(Function(f) DirectCast(f.Controls("LV"), ListView).Items(0).SubItems(1).Text)
            ProgramRun.WaitUntil(Function() size() <> "")
            Console.WriteLine(size())
            run.Do(Sub(f) DirectCast(f.Controls("BOK"), Button).PerformClick())
            Console.WriteLine(size())
        End Using
    End Sub
End Module
