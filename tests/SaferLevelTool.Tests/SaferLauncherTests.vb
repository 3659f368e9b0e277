Imports System.IO
Imports System.Reflection
Imports SaferLevelTool

''' <summary>
''' RunWithSaferLevel from its Main, its output read from the console. Past the Windows-version
''' check only on Windows: those tests have the runtime report Windows XP (5.1) while they run.
''' </summary>
Public Class SaferLauncherTests
    Implements IDisposable

    Private Shared ReadOnly OsField As FieldInfo = GetType(Environment).GetField("os", BindingFlags.NonPublic Or BindingFlags.Static)
    Private ReadOnly _os As OperatingSystem = Environment.OSVersion
    Private ReadOnly _console As TextWriter = Console.Out

    Public Sub Dispose() Implements IDisposable.Dispose
        OsField.SetValue(Nothing, _os)
        Console.SetOut(_console)
    End Sub

    Private Shared Function Run(ByVal onXp As Boolean, ByVal ParamArray args As String()) As String
        If onXp Then OsField.SetValue(Nothing, New OperatingSystem(PlatformID.Win32NT, New Version(5, 1)))
        Dim output As New StringWriter()
        Console.SetOut(output)
        SaferLauncher.Main(args)
        Return output.ToString()
    End Function

    <Fact>
    Public Sub OffWindowsOnlyTheRequirementIsPrinted()
        Assert.Equal("This program requires Windows XP, Windows Server 2003 , Windows Vista or higher." & Environment.NewLine, Run(False, "/?"))
    End Sub

    <Fact>
    Public Sub NoArgumentsOrQuestionMarkPrintTheUsage()
        Assert.Contains("RunWithSaferLevel.exe [N|C|U] {path} {command-line parameters}", Run(True))
        Assert.Contains("U = run as an untrusted user.", Run(True, "/?"))
    End Sub

    <Fact>
    Public Sub UnknownLevelOrMissingPathIsReported()
        Assert.Equal("X is invalid" & Environment.NewLine, Run(True, "X", "C:\app.exe"))
        Assert.Equal("Path is not specified" & Environment.NewLine, Run(True, "c"))
    End Sub

    <Fact>
    Public Sub LevelPathAndParametersGoToTheSaferLaunch()
        ' The SAFER calls of advapi32 have no stand-in here: the launch stops at the first one.
        Dim ex As Exception = Record.Exception(Sub() Run(True, "u", "C:\app.exe", "a", "b"))
        Assert.Contains("ProcessLauncher.Launch", ex.StackTrace)
    End Sub
End Class
