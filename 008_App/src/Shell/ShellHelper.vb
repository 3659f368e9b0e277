' Covers system-level actions: shutting down or changing the power state, restarting the shell
' process, announcing file-association changes, and a family of StartProcess overloads. The
' StartProcess overloads only fill in defaults (a Nothing verb or arguments, and Normal window
' style and priority) or convert Anchor and Phase values through ListViewHelper.ToNative, then
' forward to fuller overloads.
Imports System.Threading

Namespace Shell
    Partial Public NotInheritable Class ShellHelper
        Public Shared Sub Shutdown(ExitFlags As ShutdownFlags)
            ' The shutdown privilege is enabled before any power call; the ExitApplicationFirst
            ' bit becomes the second argument of SetSystemPowerState.
            ListViewHelper.EnablePrivilege("SeShutdownPrivilege")
            Dim GetMessage As Boolean = (ExitFlags And ShutdownFlags.ExitApplicationFirst) <> 0
            ' Hibernate is checked before Suspend, so it wins when both are set; without either
            ' flag, the whole flag value goes to ExitWindowsEx.
            If (ExitFlags And ShutdownFlags.Hibernate) <> 0 Then
                KernelNative.SetSystemPowerState(True, GetMessage)
            ElseIf (ExitFlags And ShutdownFlags.Suspend) <> 0 Then
                KernelNative.SetSystemPowerState(False, GetMessage)
            Else
                NativeMethods.ExitWindowsEx(ExitFlags, 0)
            End If
        End Sub

        Public Shared Sub RestartExplorer()
            Dim E As Process() = Process.GetProcessesByName("Explorer")
            ' Does nothing when no Explorer process is running; otherwise every instance is
            ' killed.
            If E.Length = 0 Then Return
            For Each S As Process In E
                S.Kill()
            Next
            ' After a 3-second wait, a new instance is started only if none came back on its own,
            ' so two shells are not left running.
            Thread.Sleep(3000)
            If Process.GetProcessesByName("explorer").Length > 0 Then
                Return
            End If
            Process.Start("explorer.exe")
        End Sub

        Public Shared Sub NotifyShellAssociationChanged()
            ' Tells the shell that file associations changed so it can refresh what depends on
            ' them; both item arguments are zero because this event names no particular item.
            NativeShell.SHChangeNotify(ShellChangeEvent.SHCNE_ASSOCCHANGED, ShellChangeFlags.SHCNF_IDLIST, IntPtr.Zero, IntPtr.Zero)
        End Sub

        Public Shared Function StartProcess(FileName As String) As LaunchedProcess
            Return StartProcess(DirectCast(Nothing, String), FileName, DirectCast(Nothing, String))
        End Function

        Public Shared Function StartProcess(Verb As String, FileName As String) As LaunchedProcess
            Return StartProcess(Verb, FileName, DirectCast(Nothing, String))
        End Function

        Public Shared Function StartProcess(Verb As String, FileName As String, Arguments As String) As LaunchedProcess
            ' Window style and priority default to Normal.
            Return StartProcess(Verb, FileName, Arguments, ProcessPriority.Normal, ProcessPriorityClass.Normal)
        End Function

        Public Shared Function StartProcess(FileName As String, Arguments As String, WindowStyle As ProcessPriority, PriorityClass As ProcessPriorityClass) As LaunchedProcess
            Return StartProcess(DirectCast(Nothing, String), FileName, Arguments, WindowStyle, PriorityClass)
        End Function

        Public Shared Function StartProcess(FileName As String, Arguments As String, WindowMode As Anchor, PriorityMode As Phase) As LaunchedProcess
            ' Anchor and Phase are converted to their native counterparts by
            ' ListViewHelper.ToNative before forwarding.
            Return StartProcess(DirectCast(Nothing, String), FileName, Arguments, ListViewHelper.ToNative(WindowMode), ListViewHelper.ToNative(PriorityMode))
        End Function

        Public Shared Function StartProcess(FileName As String, WindowMode As Anchor, PriorityMode As Phase) As LaunchedProcess
            Return StartProcess(FileName, DirectCast(Nothing, String), ListViewHelper.ToNative(WindowMode), ListViewHelper.ToNative(PriorityMode))
        End Function

        Public Shared Function StartProcess(Machine As RemoteMachine, FileName As String) As LaunchedProcess
            Return StartProcess(Machine, DirectCast(Nothing, String), FileName)
        End Function

        Public Shared Function StartProcess(Machine As RemoteMachine, FileName As String, WindowMode As Anchor, PriorityMode As Phase) As LaunchedProcess
            Return StartProcess(Machine, DirectCast(Nothing, String), FileName, DirectCast(Nothing, String), ListViewHelper.ToNative(WindowMode), ListViewHelper.ToNative(PriorityMode))
        End Function

        Public Shared Function StartProcess(Machine As RemoteMachine, Verb As String, FileName As String) As LaunchedProcess
            Return StartProcess(Machine, Verb, FileName, DirectCast(Nothing, String), ProcessPriority.Normal, ProcessPriorityClass.Normal)
        End Function
    End Class
End Namespace
