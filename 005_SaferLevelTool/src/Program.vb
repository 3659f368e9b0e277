' Reads a safer-level letter, an executable path and optional parameters from the command line,
' then hands them to ProcessLauncher.Launch. It first requires AppPaths.Version to be at least 2,
' and prints usage for no arguments or "/?". N, C or U maps to a SaferLevel, and parameters after
' the path are requoted by QuoteArgument and joined into one string.
Imports c
Imports c.a.a

Friend NotInheritable Class SaferLauncher
    Private Sub New()
    End Sub

    <STAThread()> _
    Public Shared Sub Main(ByVal args As String())
        Dim osVersion As OperatingSystem = Environment.OSVersion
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
        ' Upper-casing makes the letter case-insensitive, so "c" selects the constrained level
        ' like "C".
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

        ' One argument means only the level letter was given.
        If args.Length = 1 Then
            Console.WriteLine("Path is not specified")
            Return
        ElseIf args.Length = 2 Then
            ' With no parameters after the path, Nothing is passed rather than an empty string.
            ProcessLauncher.Launch(level, args(1), Nothing)
        Else
            ' Parts are quoted where needed and joined with single spaces, so each argument
            ' reaches the child as one argument.
            ProcessLauncher.Launch(level, args(1), String.Join(" ", Array.ConvertAll(Of String, String)(ArrayUtilities.SubArray(Of String)(args, 2), AddressOf QuoteArgument)))
        End If
    End Sub

    ''' <summary>
    ''' Quotes by the Windows command-line rule: backslashes are literal unless they come before a
    ''' quote. Each run before a quote is doubled, plus one to escape the quote, so a\"b becomes
    ''' "a\\\"b".
    ''' </summary>
    Private Shared Function QuoteArgument(ByVal arg As String) As String
        ' An empty argument falls through and becomes "", so it still counts as one argument.
        If arg.Length > 0 AndAlso arg.IndexOfAny(New Char() {" "c, ControlChars.Tab, """"c}) < 0 Then
            Return arg
        End If
        Dim sb As New System.Text.StringBuilder("""")
        Dim slashes As Integer = 0
        For Each ch As Char In arg
            If ch = "\"c Then
                slashes += 1
            Else
                If ch = """"c Then
                    sb.Append("\"c, slashes * 2 + 1)
                Else
                    sb.Append("\"c, slashes)
                End If
                sb.Append(ch)
                slashes = 0
            End If
        Next
        ' Trailing backslashes are doubled so they do not escape the closing quote: my dir\
        ' becomes "my dir\\".
        sb.Append("\"c, slashes * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function

End Class
