Imports c
Imports c.a.a

Friend NotInheritable Class SaferLauncher
    Private Sub New()
    End Sub

    <STAThread()> _
    Public Shared Sub Main(ByVal args As String())
        Dim osVersion As OperatingSystem = Environment.OSVersion
        ' This check runs before any argument is read, so an unsupported system gets this message
        ' and never the usage text.
        If AppPaths.Version < 2 Then
            Console.WriteLine("This program requires Windows XP, Windows Server 2003 , Windows Vista or higher.")
            Return
        End If

        If args.Length = 0 OrElse args(0) = "/?" Then
            Console.WriteLine("Run an application with safer level" + vbCrLf + vbCrLf + _
                    "RunWithSaferLevel.exe [N|C|U] {path} {command-line parameters}" + vbCrLf + vbCrLf + _
                    "  N = run as normal user (default)." + vbCrLf + _
                    "  C = run as constrained user." + vbCrLf + _
                    "  U = run as an untrusted user." + vbCrLf + _
                    "  path is the full path to an executable to run." + vbCrLf + _
                    "  command-line parameters are the optional parameters of the executable." + vbCrLf + vbCrLf + _
                    "Example: RunWithSaferLevel.exe C ""C:\Windows\System32\notepad.exe""" + vbCrLf)
            Return
        End If

        Dim level As SaferLevel = SaferLevel.SAFER_LEVELID_NORMALUSER
        ' Uppercasing makes the level letter case-insensitive, so "c" selects the constrained
        ' level.
        Dim levelText As String = args(0).ToUpper

        If levelText = "N" Then
            level = SaferLevel.SAFER_LEVELID_NORMALUSER
        ElseIf levelText = "C" Then
            level = SaferLevel.SAFER_LEVELID_CONSTRAINED
        ElseIf levelText = "U" Then
            level = SaferLevel.SAFER_LEVELID_UNTRUSTED
        Else
            Console.WriteLine(args(0) + " is invalid")
            Return
        End If

        ' A single argument holds only the level letter, so there is no executable to start.
        If args.Length = 1 Then
            Console.WriteLine("Path is not specified")
            Return
        ElseIf args.Length = 2 Then
            ProcessLauncher.Launch(level, args(1), Nothing)
        Else
            ' Parts are joined with single spaces, so an argument that contained spaces reaches
            ' the child split into several.
            ProcessLauncher.Launch(level, args(1), String.Join(" ", ArrayUtilities.SubArray(Of String)(args, 2)))
        End If
    End Sub

End Class
