Imports System.IO
Imports Microsoft.Win32
Imports TestKit

''' <summary>
''' The misc tools' list and the two registry jumps (015's RegeditJumpForm, 019_RegistryJump). A
''' stand-in registry editor on PATH notes that it was started.
''' </summary>
<Collection("Registry tools")>
Public Class RegistryJumpTests
    Implements IDisposable

    Private Const EditorKey As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Applets\Regedit"
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "regjump-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _started As String = Path.Combine(_folder, "started")
    Private ReadOnly _path As String = Environment.GetEnvironmentVariable("PATH")

    Public Sub New()
        Dim editor As String = Path.Combine(_folder, "regedit.exe")
        Directory.CreateDirectory(_folder)
        IO.File.WriteAllText(editor, "#!/bin/sh" & vbLf & "touch '" & _started & "'" & vbLf)
        Process.Start("chmod", "+x " & editor).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", _folder & ":" & _path)
        Registry.SetValue(EditorKey, "LastKey", "")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("PATH", _path)
        Directory.Delete(_folder, True)
    End Sub

    ''' <summary>
    ''' The key the editor was started at.
    ''' </summary>
    Private Function Jumped() As String
        ProgramRun.WaitUntil(Function() IO.File.Exists(_started))
        Return CStr(Registry.GetValue(EditorKey, "LastKey", Nothing))
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal button As String)
        DirectCast(f.Controls(button), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub CommandLineKeyIsExpandedAndTheEditorStarted()
        ProgramRun.Sta(Sub() RegistryJump.Program.Main(New String() {"hklm\Software\Classes\"}))
        Assert.Equal("My Computer\HKEY_LOCAL_MACHINE\Software\Classes", Jumped())
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub ClipboardSwitchJumpsToTheCopiedKey()
        ProgramRun.Sta(Sub()
                           Clipboard.SetText("HKCU\Control Panel")
                           RegistryJump.Program.Main(New String() {"/C"})
                       End Sub)
        Assert.Equal("My Computer\HKEY_CURRENT_USER\Control Panel", Jumped())
    End Sub

    <Fact>
    Public Sub WindowJumpsToTheChosenKeyAndToTheClipboard()
        Using run As New ProgramRun(Sub() RegistryJump.Program.Main(New String() {}))
            run.Do(Sub(f)
                       f.Controls("KCbB").Text = "HKCU\Software"
                       Click(f, "ButOK")
                   End Sub)
            Assert.Equal("My Computer\HKEY_CURRENT_USER\Software", Jumped())
            IO.File.Delete(_started)
            run.Do(Sub(f)
                       Clipboard.SetText("HKCR\.txt")
                       Click(f, "BClipboard")
                   End Sub)
            Assert.Equal("My Computer\HKEY_CLASSES_ROOT\.txt", Jumped())
        End Using
    End Sub

    <Fact>
    Public Sub MinimizeSwitchStartsInTheTrayAndItsMenuShowsTheWindow()
        Using run As New ProgramRun(Sub() RegistryJump.Program.Main(New String() {"/Minimize"}))
            Dim form As Form = Nothing, tray As Control = Nothing
            ' Mono's tray icon has a window of its own on the program's thread.
            ProgramRun.WaitUntil(Function()
                                     form = RegistryJump.Program.GetRunner()?.MainForm
                                     If form Is Nothing OrElse form.IsDisposed Then Return False
                                     tray = DirectCast(ProgramRun.Field(ProgramRun.Field(form, "_NfIcon"), "window"), Control)
                                     Return tray IsNot Nothing AndAlso tray.IsHandleCreated
                                 End Function)
            Assert.False(CBool(tray.Invoke(New Func(Of Boolean)(Function() form.Visible))))
            tray.Invoke(New MethodInvoker(Sub() ProgramRun.Call(form, "TSMIShow_Click", Nothing, EventArgs.Empty)))
            Assert.Same(form, run.Window)
        End Using
    End Sub

    <Fact>
    Public Sub MiscToolsJumpShowsAMissingKeyInRed()
        Using run As New ProgramRun(Sub() Program.Main(New String() {"/RJ"}))
            run.Do(Sub(f)
                       f.Controls("TB1").Text = "HKCU\Software\NoSuchKey"
                       Click(f, "ButOK")
                   End Sub)
            Assert.Equal(Color.Red, run.Get(Function(f) f.Controls("TB1").ForeColor))
            Assert.False(IO.File.Exists(_started))
            run.Do(Sub(f)
                       f.Controls("TB1").Text = "HKCU\Software"
                       Click(f, "ButOK")
                   End Sub)
            Assert.Equal("My Computer\HKEY_CURRENT_USER\Software", Jumped())
            Assert.Equal(SystemColors.WindowText, run.Get(Function(f) f.Controls("TB1").ForeColor))
        End Using
    End Sub

    <Fact>
    Public Sub MiscToolsListOpensTheChosenTool()
        Using run As New ProgramRun(Sub() Program.Main(New String() {}))
            Dim opened As String() = run.Get(Function(f)
                                                 Dim list As ListView = DirectCast(f.Controls("LV"), ListView)
                                                 For Each item As ListViewItem In list.Items
                                                     item.Selected = True
                                                     ProgramRun.Call(f, "LV_DoubleClick", list, EventArgs.Empty)
                                                 Next
                                                 Dim forms As Form() = Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot f).ToArray()
                                                 Dim names As String() = forms.Select(Function(o) o.GetType().FullName).ToArray()
                                                 For Each o As Form In forms
                                                     o.Close()
                                                 Next
                                                 Return names
                                             End Function)
            Assert.Equal({"App.Options.RegistrySearchForm", "FolderListing.MainForm", "RegeditJumpForm", "SystemCache.MainForm"}, opened)
        End Using
    End Sub
End Class
