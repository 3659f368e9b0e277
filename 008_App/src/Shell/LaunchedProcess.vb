Namespace Shell
    ''' <summary>
    ''' A program that ShellHelper.StartProcess started.
    ''' </summary>
    Public Class LaunchedProcess
        Public Sub New(ByVal processId As Integer)
            Me.ProcessId = processId
        End Sub

        ''' <summary>
        ''' 0 when the shell handed the file to a program that was already running.
        ''' </summary>
        Public ReadOnly Property ProcessId As Integer
    End Class
End Namespace
