Imports System.Management

Namespace Shell
    Partial Public NotInheritable Class ShellHelper
        ''' <summary>
        ''' Starts the file through the shell with the verb ("open", "runas", "print"; Nothing for
        ''' the file type's default), in the window style and at the priority given.
        ''' </summary>
        Public Shared Function StartProcess(Verb As String, FileName As String, Arguments As String, WindowStyle As ProcessPriority, PriorityClass As ProcessPriorityClass) As LaunchedProcess
            Dim info As New ProcessStartInfo(FileName, Arguments) With {.UseShellExecute = True, .Verb = Verb, .WindowStyle = ToWindowStyle(WindowStyle)}
            Dim started As Process = Process.Start(info)
            ' No process comes back when the shell hands the file to a program already running.
            If started Is Nothing Then Return New LaunchedProcess(0)
            If PriorityClass <> ProcessPriorityClass.Normal Then started.PriorityClass = PriorityClass
            Return New LaunchedProcess(started.Id)
        End Function

        ''' <summary>
        ''' Starts the file on another computer through its WMI service (Win32_Process.Create).
        ''' The shell's verbs do not reach another computer, so Verb has no effect there.
        ''' </summary>
        Public Shared Function StartProcess(Machine As RemoteMachine, Verb As String, FileName As String, Arguments As String, WindowStyle As ProcessPriority, PriorityClass As ProcessPriorityClass) As LaunchedProcess
            Dim scope As New ManagementScope("\\" & Machine.Name & "\root\cimv2")
            Dim startup As ManagementObject = New ManagementClass(scope, New ManagementPath("Win32_ProcessStartup"), Nothing).CreateInstance()
            startup("ShowWindow") = CUShort(WindowStyle)
            startup("PriorityClass") = CUInt(PriorityClass)
            Using processClass As New ManagementClass(scope, New ManagementPath("Win32_Process"), Nothing)
                Dim input As ManagementBaseObject = processClass.GetMethodParameters("Create")
                input("CommandLine") = """" & FileName & """" & If(String.IsNullOrEmpty(Arguments), "", " " & Arguments)
                input("ProcessStartupInformation") = startup
                Dim output As ManagementBaseObject = processClass.InvokeMethod("Create", input, Nothing)
                Dim result As UInteger = CUInt(output("ReturnValue"))
                If result <> 0 Then Throw New ManagementException("Win32_Process.Create returned " & result)
                Return New LaunchedProcess(CInt(CUInt(output("ProcessId"))))
            End Using
        End Function

        Private Shared Function ToWindowStyle(ByVal command As ProcessPriority) As ProcessWindowStyle
            Select Case command
                Case ProcessPriority.SW_HIDE : Return ProcessWindowStyle.Hidden
                Case ProcessPriority.SW_SHOWMINIMIZED : Return ProcessWindowStyle.Minimized
                Case ProcessPriority.SW_SHOWMAXIMIZED : Return ProcessWindowStyle.Maximized
                Case Else : Return ProcessWindowStyle.Normal
            End Select
        End Function
    End Class
End Namespace
