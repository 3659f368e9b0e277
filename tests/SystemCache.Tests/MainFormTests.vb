Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports SystemCache
Imports TestKit

''' <summary>
''' The system cache window's jobs, each from Program.Main, on the figures of the stand-in for the
''' Windows cache calls (this machine's page cache).
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    Private Const KeyPath As String = "Software\SampleVendor\WellaLor\SystemCache"

    Public Sub New()
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Private Shared Function Start() As ProgramRun
        Return New ProgramRun(Sub() Program.Main(New String() {}))
    End Function

    Private Shared Function Find(ByVal run As ProgramRun, ByVal name As String) As Control
        Return run.Get(Function(f) f.Controls.Find(name, True)(0))
    End Function

    Private Shared Function Text(ByVal run As ProgramRun, ByVal name As String) As String
        Return run.Get(Function(f) f.Controls.Find(name, True)(0).Text)
    End Function

    ''' <summary>
    ''' Types the two limits and clicks Apply; returns the text of the message box it shows.
    ''' </summary>
    Private Shared Function Apply(ByVal run As ProgramRun, ByVal minimum As String, ByVal maximum As String) As String
        run.Do(Sub(f)
                   f.Controls.Find("TB1", True)(0).Text = minimum
                   f.Controls.Find("TB2", True)(0).Text = maximum
               End Sub)
        run.Window.BeginInvoke(New MethodInvoker(AddressOf DirectCast(Find(run, "ButOK"), Button).PerformClick))
        Dim box As Form = Nothing
        ProgramRun.WaitUntil(Function()
                                 box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible)
                                 Return box IsNot Nothing
                             End Function)
        Dim message As String = CStr(ProgramRun.Field(box, "msgbox_text"))
        box.BeginInvoke(New MethodInvoker(AddressOf box.Close))
        Return message
    End Function

    <Fact>
    Public Sub SizesAreShownAndRefreshedEverySecond()
        Using run As ProgramRun = Start()
            Dim figures As Match = Regex.Match(Text(run, "Lb"), "^([\d,]+) KB\r?\n\r?\n([\d,]+) KB$")
            Assert.True(figures.Success)
            Assert.InRange(CLng(figures.Groups(1).Value), 1, CLng(figures.Groups(2).Value))
            Assert.Matches("^\d+$", Text(run, "TB2"))
            ' The boxes are disabled: this process has no quota privilege to change the cache.
            Assert.False(Find(run, "TB1").Enabled)
            run.Do(Sub(f) f.Controls.Find("Lb", True)(0).Text = "")
            ProgramRun.WaitUntil(Function() Text(run, "Lb").EndsWith(" KB"), 5)
        End Using
    End Sub

    <Fact>
    Public Sub ApplySetsTheLimitsInKilobytesAndClearKeepsThem()
        Using run As ProgramRun = Start()
            ' A maximum past 2 GB, as the window shows on a larger machine.
            Assert.Equal("Success", Apply(run, "1024", "24682172"))
            run.Do(Sub(f) DirectCast(f.Controls("ButClear"), Button).PerformClick())
        End Using
        Using run As ProgramRun = Start()
            Assert.Equal("1024", Text(run, "TB1"))
            Assert.Equal("24682172", Text(run, "TB2"))
        End Using
    End Sub

    <Fact>
    Public Sub BadLimitsShowTheirMessage()
        Using run As ProgramRun = Start()
            Assert.Equal("Conversion from string ""abc"" to type 'Double' is not valid.", Apply(run, "abc", "8192"))
            ' Windows refuses a minimum above the maximum.
            Assert.Equal(New ComponentModel.Win32Exception(87).Message, Apply(run, "8192", "1024"))
        End Using
    End Sub

    <Fact>
    Public Sub WindowLocationIsRemembered()
        Using run As ProgramRun = Start()
            run.Do(Sub(f) f.Location = New Point(40, 30))
        End Using
        Using run As ProgramRun = Start()
            Assert.Equal(New Point(40, 30), run.Get(Function(f) f.Location))
        End Using
    End Sub
End Class
