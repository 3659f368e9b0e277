' Command-line arguments either trigger a registry jump and exit at once, or the program starts
' the form through a shared runner that MainForm reads back via GetRunner.
Imports MineLor.WellaLor

Friend Class Program
    ''' <summary>
    ''' Nothing until Main creates the runner.
    ''' </summary>
    Private Shared _runner As ApplicationRunner

    Public Shared Function GetRunner() As ApplicationRunner
        Return _runner
    End Function

    <STAThread()>
    Public Shared Sub Main(Args() As String)

        ' Call Second Instances.
        If Args.Length > 0 Then
            ' "/Minimize" matches case-insensitively and falls through to start the form. Three or
            ' more arguments also fall through to the form.
            Select Case Args.Length
                Case 1
                    If String.Compare(Args(0), "/Minimize", True) = 0 Then
                    ElseIf String.Compare(Args(0), "/C", True) = 0 Then
                        RegistryHelper.JumpRegedit(Clipboard.GetText) : Exit Sub
                    Else
                        ' Any other single argument is passed to JumpRegedit as the target.
                        RegistryHelper.JumpRegedit(Args(0)) : Exit Sub
                    End If
                Case 2 : RegistryHelper.JumpRegedit(Args(0), Args(1)) : Exit Sub
            End Select
        End If

        Control.CheckForIllegalCrossThreadCalls = False

        ' Call Fisrt Instance
        _runner = New ApplicationRunner(Args, GetType(MainForm), ApplicationName.RegeditJump)
        DirectCast(_runner, IApplicationRunner).Run()

    End Sub
End Class
