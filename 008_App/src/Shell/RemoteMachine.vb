Namespace Shell
    ''' <summary>
    ''' Another computer of the network that ShellHelper.StartProcess starts programs on.
    ''' </summary>
    Public Class RemoteMachine
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String
    End Class
End Namespace
