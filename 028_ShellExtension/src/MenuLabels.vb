''' <summary>
''' The suite's tools by name: the program of each, beside this library, and its start.
''' </summary>
Friend NotInheritable Class MenuLabels
    ''' <summary>
    ''' The tools whose program is not named after the tool.
    ''' </summary>
    Private Shared ReadOnly fileNames As New Dictionary(Of ApplicationName, String) From {{ApplicationName.Checksum, "HashTools"}, {ApplicationName.FileRenamer, "RenameFiles"}, {ApplicationName.TimeAttributes, "RTShellExtUI"}}

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The path of the tool's program (also the file its menu icon is taken from).
    ''' </summary>
    Public Shared Function a(ByVal name As ApplicationName) As String
        Dim fileName As String = Nothing
        If Not fileNames.TryGetValue(name, fileName) Then fileName = name.ToString()
        Return IO.Path.Combine(AppPaths.InstallDirectory, fileName & ".exe")
    End Function

    ''' <summary>
    ''' Starts the tool with the arguments.
    ''' </summary>
    Public Shared Sub a(ByVal name As ApplicationName, ByVal arguments As String)
        ShellHelper.StartProcess(DirectCast(Nothing, String), a(name), arguments)
    End Sub
End Class
