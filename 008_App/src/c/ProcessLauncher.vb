Imports System.Runtime.InteropServices
Imports c.a.a
Imports Shell.a.a

Namespace c
    ''' <summary>
    ''' Starts programs: a whole command line in a window style and at a priority, or a program at a
    ''' SAFER level, with the restricted token of that level (advapi32 and CreateProcessAsUser).
    ''' </summary>
    Public NotInheritable Class ProcessLauncher
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Runs a command line. Its program is the first quoted part or else the first word; the
        ''' rest are the arguments. Returns the process id (0 when none was started).
        ''' </summary>
        Public Shared Function Command(ByVal commandLine As String, ByVal style As Anchor, ByVal priority As Phase) As Integer
            Dim program As String = Nothing, arguments As String = Nothing
            SplitCommand(commandLine, program, arguments)
            Return ShellHelper.StartProcess(program, arguments, style, priority).ProcessId
        End Function

        ''' <summary>
        ''' Runs a command line, as Command does, at a SAFER level.
        ''' </summary>
        Public Shared Function CommandSpecial(ByVal level As SaferLevel, ByVal commandLine As String, ByVal style As Anchor, ByVal priority As Phase) As Integer
            Dim program As String = Nothing, arguments As String = Nothing
            SplitCommand(commandLine, program, arguments)
            Return Start(level, program, arguments, ListViewHelper.ToNative(style), ListViewHelper.ToNative(priority))
        End Function

        ''' <summary>
        ''' Runs the program with its parameters at a SAFER level, in a normal window.
        ''' </summary>
        Public Shared Function Launch(ByVal level As SaferLevel, ByVal path As String, ByVal parameters As String) As Integer
            Return Start(level, path, parameters, ProcessPriority.Normal, ProcessPriorityClass.Normal)
        End Function

        Private Shared Sub SplitCommand(ByVal commandLine As String, ByRef program As String, ByRef arguments As String)
            Dim text As String = commandLine.Trim()
            Dim stop_ As Integer
            If text.StartsWith("""") Then
                stop_ = text.IndexOf(""""c, 1)
                If stop_ < 0 Then stop_ = text.Length
                program = text.Substring(1, stop_ - 1)
                stop_ += 1
            Else
                stop_ = text.IndexOf(" "c)
                If stop_ < 0 Then stop_ = text.Length
                program = text.Substring(0, stop_)
            End If
            arguments = If(stop_ < text.Length, text.Substring(stop_).Trim(), Nothing)
        End Sub

        Private Shared Function Start(ByVal level As SaferLevel, ByVal program As String, ByVal arguments As String, ByVal style As ProcessPriority, ByVal priority As ProcessPriorityClass) As Integer
            Const SaferScopeUser As Integer = 2, SaferLevelOpen As Integer = 1, UseShowWindow As Integer = 1
            Dim levelHandle, token As IntPtr
            If Not SaferCreateLevel(SaferScopeUser, level, SaferLevelOpen, levelHandle, IntPtr.Zero) Then Throw New ComponentModel.Win32Exception()
            Try
                If Not SaferComputeTokenFromLevel(levelHandle, IntPtr.Zero, token, 0, IntPtr.Zero) Then Throw New ComponentModel.Win32Exception()
                Dim startup As New StartupInfo With {.cb = Marshal.SizeOf(GetType(StartupInfo)), .dwFlags = UseShowWindow, .wShowWindow = CShort(style)}
                Dim info As ProcessInformation
                Dim line As String = """" & program & """" & If(String.IsNullOrEmpty(arguments), "", " " & arguments)
                ' The priority classes of ProcessPriorityClass are the creation flags themselves.
                If Not CreateProcessAsUser(token, Nothing, New Text.StringBuilder(line), IntPtr.Zero, IntPtr.Zero, False, priority, IntPtr.Zero, Nothing, startup, info) Then Throw New ComponentModel.Win32Exception()
                CloseHandle(info.hThread)
                CloseHandle(info.hProcess)
                CloseHandle(token)
                Return info.dwProcessId
            Finally
                SaferCloseLevel(levelHandle)
            End Try
        End Function

        <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)> _
        Private Structure StartupInfo
            Public cb As Integer
            Public lpReserved, lpDesktop, lpTitle As String
            Public dwX, dwY, dwXSize, dwYSize, dwXCountChars, dwYCountChars, dwFillAttribute, dwFlags As Integer
            Public wShowWindow, cbReserved2 As Short
            Public lpReserved2, hStdInput, hStdOutput, hStdError As IntPtr
        End Structure

        <StructLayout(LayoutKind.Sequential)> _
        Private Structure ProcessInformation
            Public hProcess, hThread As IntPtr
            Public dwProcessId, dwThreadId As Integer
        End Structure

        <DllImport("advapi32", SetLastError:=True)> _
        Private Shared Function SaferCreateLevel(ByVal scopeId As Integer, ByVal levelId As SaferLevel, ByVal openFlags As Integer, ByRef levelHandle As IntPtr, ByVal reserved As IntPtr) As Boolean
        End Function

        <DllImport("advapi32", SetLastError:=True)> _
        Private Shared Function SaferComputeTokenFromLevel(ByVal levelHandle As IntPtr, ByVal inAccessToken As IntPtr, ByRef outAccessToken As IntPtr, ByVal flags As Integer, ByVal reserved As IntPtr) As Boolean
        End Function

        <DllImport("advapi32")> _
        Private Shared Function SaferCloseLevel(ByVal levelHandle As IntPtr) As Boolean
        End Function

        <DllImport("advapi32", CharSet:=CharSet.Unicode, SetLastError:=True, EntryPoint:="CreateProcessAsUserW")> _
        Private Shared Function CreateProcessAsUser(ByVal token As IntPtr, ByVal applicationName As String, ByVal commandLine As Text.StringBuilder, ByVal processAttributes As IntPtr, ByVal threadAttributes As IntPtr, ByVal inheritHandles As Boolean, ByVal creationFlags As ProcessPriorityClass, ByVal environment As IntPtr, ByVal currentDirectory As String, ByRef startupInfo As StartupInfo, ByRef processInformation As ProcessInformation) As Boolean
        End Function

        <DllImport("kernel32")> _
        Private Shared Function CloseHandle(ByVal handle As IntPtr) As Boolean
        End Function
    End Class
End Namespace
