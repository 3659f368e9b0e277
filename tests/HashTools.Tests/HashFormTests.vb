Imports System.IO
Imports Microsoft.Win32
Imports HashTools
Imports TestKit

''' <summary>
''' The checksum tool's jobs, each from Program.Main on a file of "123456789".
''' </summary>
Public Class HashFormTests
    Implements IDisposable

    Private Const KeyPath As String = "Software\SampleVendor\WellaLor\Checksum"
    Private Const Crc32 As String = "CBF43926"
    Private Const Sha256 As String = "15E2B0D3C33891EBB0F1EF609EC419420C20E320CE94C65FBC8C3312448EB225"
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "hashtools-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _file As String = Path.Combine(_folder, "data.bin")

    Public Sub New()
        Directory.CreateDirectory(_folder)
        File.WriteAllText(_file, "123456789")
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Private Shared Function Text(ByVal run As ProgramRun, ByVal name As String) As String
        Return run.Get(Function(f) f.Controls(name).Text)
    End Function

    <Fact>
    Public Sub NoUiCopiesTheHashAndOpensNoWindow()
        Dim copied As String = Nothing
        ProgramRun.Sta(Sub()
                           Program.Main(New String() {"/NoUI", "/HA=CRC32", "/L", _file})
                           copied = Clipboard.GetText()
                       End Sub)
        Assert.Equal(Crc32.ToLower(), copied)
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub NoUiWithoutAlgorithmUsesTheSavedOne()
        Registry.CurrentUser.CreateSubKey(KeyPath).SetValue("HashAlgorithm", 3)
        Dim copied As String = Nothing
        ProgramRun.Sta(Sub()
                           Program.Main(New String() {"/NoUI", _file})
                           copied = Clipboard.GetText()
                       End Sub)
        Assert.Equal(Sha256, copied)
    End Sub

    <Fact>
    Public Sub OpeningWithAFileHashesItAtOnce()
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/HA=SHA256", _file}))
            ProgramRun.WaitUntil(Function() Text(run, "TBcs") = Sha256)
            Assert.Equal(_file, Text(run, "HPath"))
        End Using
    End Sub

    <Fact>
    Public Sub DroppedShortcutIsHashedThroughItsTargetAndCopied()
        Dim link As New c.ShellLink(Path.Combine(_folder, "data.lnk")) With {.TargetPath = _file}
        link.Create()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            run.Do(Sub(f)
                       DirectCast(f.Controls("CBAutoHash"), CheckBox).Checked = True
                       DirectCast(f.Controls("CBAutoCopy"), CheckBox).Checked = True
                       Dim data As New DataObject(DataFormats.FileDrop, New String() {Path.Combine(_folder, "data.lnk")})
                       ProgramRun.Call(f, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
                   End Sub)
            ProgramRun.WaitUntil(Function() Text(run, "TBcs") = Crc32)
            Assert.Equal(_file, Text(run, "HPath"))
            Assert.Equal(Crc32, run.Get(Function(f) Clipboard.GetText()))
        End Using
    End Sub

    <Fact>
    Public Sub ChosenAlgorithmIsShownLowerCaseAndCopied()
        Using run As New ProgramRun(Sub() Program.Main(New String() {_file}))
            ProgramRun.WaitUntil(Function() Text(run, "TBcs") = Crc32)
            run.Do(Sub(f)
                       DirectCast(f.Controls("CbBMethod"), ComboBox).SelectedIndex = 3
                       DirectCast(f.Controls("BStart"), Button).PerformClick()
                   End Sub)
            ProgramRun.WaitUntil(Function() Text(run, "TBcs") = Sha256)
            run.Do(Sub(f)
                       DirectCast(f.Controls("CBLower"), CheckBox).Checked = True
                       DirectCast(f.Controls("BCopy"), Button).PerformClick()
                   End Sub)
            Assert.Equal(Sha256.ToLower(), Text(run, "TBcs"))
            Assert.Equal(Sha256.ToLower(), run.Get(Function(f) Clipboard.GetText()))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheWindowWhileHashingEndsTheWork()
        Dim big As String = Path.Combine(_folder, "big.bin")
        Using stream As New FileStream(big, FileMode.Create)
            stream.SetLength(4L * 1024 * 1024 * 1024)
        End Using
        Dim worker As Threading.Thread
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/HA=SHA512", big}))
            worker = DirectCast(run.Get(Function(f) ProgramRun.Field(f, "worker")), Threading.Thread)
            Assert.True(worker.IsAlive)
        End Using
        Assert.True(worker.Join(20000))
    End Sub

    <Fact>
    Public Sub StartWithoutAFileShowsTheErrorIcon()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Dim message As String = run.Get(Function(f)
                                                DirectCast(f.Controls("BStart"), Button).PerformClick()
                                                Return DirectCast(ProgramRun.Field(f, "errorReporter"), ErrorProvider).GetError(f.Controls("HPath"))
                                            End Function)
            Assert.NotEqual("", message)
            Assert.Equal("", Text(run, "TBcs"))
        End Using
    End Sub

    <Fact>
    Public Sub OptionsAreRememberedAcrossStarts()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            run.Do(Sub(f)
                       DirectCast(f.Controls("CbBMethod"), ComboBox).SelectedIndex = 4
                       DirectCast(f.Controls("CBAutoHash"), CheckBox).Checked = True
                       DirectCast(f.Controls("CBLower"), CheckBox).Checked = True
                   End Sub)
        End Using
        Assert.Equal(4, Registry.CurrentUser.OpenSubKey(KeyPath).GetValue("HashAlgorithm"))
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Assert.Equal(4, run.Get(Function(f) DirectCast(f.Controls("CbBMethod"), ComboBox).SelectedIndex))
            Assert.True(run.Get(Function(f) DirectCast(f.Controls("CBAutoHash"), CheckBox).Checked))
            Assert.True(run.Get(Function(f) DirectCast(f.Controls("CBLower"), CheckBox).Checked))
            Assert.False(run.Get(Function(f) DirectCast(f.Controls("CBAutoCopy"), CheckBox).Checked))
        End Using
    End Sub
End Class
