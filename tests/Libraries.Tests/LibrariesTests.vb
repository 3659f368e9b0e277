Imports System.Drawing.Imaging
Imports Microsoft.Win32
Imports MineLor.WellaLor
Imports TestKit

''' <summary>
''' The three libraries, called as their callers call them, and the suite's host.
''' </summary>
Public Class LibrariesTests
    Private Const StartCenterKey As String = "Software\SampleVendor\WellaLor\StartCenter"
    Private Const HelperKey As String = "Software\SampleVendor\RegistryHelperTest"

    Private Shared Function ShowOptions() As ProgramRun
        Return New ProgramRun(Sub() Call New c.f.ApplicationHost(New String() {}, GetType(App.Forms.OptionsForm), ApplicationName.StartCenter).Run())
    End Function

    Private Shared Function Startup(ByVal run As ProgramRun) As String()
        Return run.Get(Function(f) DirectCast(f.Controls("LVStartup"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.Checked).ToArray())
    End Function

    <Fact>
    Public Sub OptionsKeepTheStartupListItsOrderAndChecks()
        Registry.CurrentUser.DeleteSubKeyTree(StartCenterKey, False)
        Dim expected As String()
        Using run As ProgramRun = ShowOptions()
            run.Do(Sub(f)
                       Dim list As ListView = DirectCast(f.Controls("LVStartup"), ListView)
                       list.Items(1).Selected = True
                       DirectCast(f.Controls("BUp"), Button).PerformClick()
                       list.Items(2).Checked = True
                       DirectCast(f.Controls("CBStartupHidden"), CheckBox).Checked = True
                   End Sub)
            expected = Startup(run)
            Assert.Equal({"Delete On Reboot=False", "Checksum=False", "Disk Cleaner=True"}, expected.Take(3).ToArray())
        End Using
        Assert.Equal("DeleteOnReboot=False", DirectCast(Registry.CurrentUser.OpenSubKey(StartCenterKey).GetValue("RunAtStartupUtilities"), String())(0))
        Using run As ProgramRun = ShowOptions()
            Assert.Equal(expected, Startup(run))
            Assert.True(run.Get(Function(f) DirectCast(f.Controls("CBStartupHidden"), CheckBox).Checked))
        End Using
    End Sub

    <Fact>
    Public Sub BitmapColoursAndCharactersConvert()
        Using picture As New Bitmap(2, 1, PixelFormat.Format32bppArgb)
            picture.SetPixel(0, 0, Color.Red)
            picture.SetPixel(1, 0, Color.Lime)
            App.Imaging.BitmapColor.ReplaceColor(picture, Color.Red, Color.Blue)
            Assert.Equal(Color.Blue.ToArgb(), picture.GetPixel(0, 0).ToArgb())
            App.Imaging.BitmapColor.ReplaceColorWithTransparent(picture, Color.Lime)
            Assert.Equal(0, picture.GetPixel(1, 0).A)
            Assert.Equal(Color.Blue.ToArgb(), picture.GetPixel(0, 0).ToArgb())
        End Using
        Assert.Equal(259, App.Conversion.CharConverter.ToCode(ChrW(259)))
        Assert.Equal("ă"c, App.Conversion.CharConverter.ToChar(259))
    End Sub

    <Fact>
    Public Sub TextUtilitiesReorderAndExpandADocument()
        Dim document As Shell.ConfigNode = App.TextUtilities.DefaultOptions.ParseFile(String.Join(vbCrLf, "[A]", "Text=a", "[B]", "Text=one{ET}two", "[C]", "Text=c"), "Language")
        App.TextUtilities.ReorderItems(document, {"C", "Missing", "A"})
        Assert.Equal({"C", "A", "B"}, document.Childs.Select(Function(node) node.Name).ToArray())
        Assert.Equal("one" & vbCrLf & "two", App.TextUtilities.ReadExpandedText(document.Childs(2).Settings.FindSetting("Text")))
        Assert.Null(App.TextUtilities.ReadExpandedText(New Shell.ConfigNode.Setting()))
    End Sub

    <Fact>
    Public Sub AResizableListKeepsItsCapacityAndCopiesToTheGivenIndex()
        Dim list As New App.Collections.ResizableList(Of String)(2)
        Assert.Equal(2, list.Capacity)
        list.CopyTo(New String() {}, 0)
        list.AddRange({"a", "b", "c"})
        Assert.Equal(4, list.Capacity)
        Dim target(3) As String
        list.CopyTo(target, 1)
        Assert.Equal({Nothing, "a", "b", "c"}, target)
    End Sub

    <Fact>
    Public Sub AStringKeyDictionaryFindsKeysWhateverTheirCase()
        Dim dictionary As New App.Collections.StringKeyDictionary(Of Integer)()
        dictionary.Add("Name", 1)
        Assert.Equal(1, dictionary("NAME"))
        Dim counts As New Dictionary(Of String, Integer)(New App.Collections.StringList.CaseInsensitiveComparer())
        counts("Name") = 1
        Assert.True(counts.ContainsKey("name"))
    End Sub

    <Fact>
    Public Sub AnIniStringOfTheWholeTreeNamesTheRootOnce()
        Dim root As New Shell.ConfigNode() With {.Name = "app"}
        root.Childs.AddNode(New Shell.ConfigNode() With {.Name = "ui"})
        Assert.Equal("[app]" & Environment.NewLine & "[app.ui]" & Environment.NewLine, New Shell.ConfigNode.IniParser().ToIniString(root, True))
    End Sub

    <Fact>
    Public Sub CopyingARegistryValueKeepsItInTheSourceKey()
        Registry.CurrentUser.DeleteSubKeyTree(HelperKey, False)
        Registry.CurrentUser.CreateSubKey(HelperKey & "\From").SetValue("Name", "text")
        Shell.RegistryHelper.CopyValue("HKEY_CURRENT_USER\" & HelperKey & "\From", "HKEY_CURRENT_USER\" & HelperKey & "\To", "Name")
        Assert.Equal("text", Registry.CurrentUser.OpenSubKey(HelperKey & "\To").GetValue("Name"))
        Assert.Equal("text", Registry.CurrentUser.OpenSubKey(HelperKey & "\From").GetValue("Name"))
        Registry.CurrentUser.DeleteSubKeyTree(HelperKey)
    End Sub

    <Fact>
    Public Sub BooleansStoredAsTextReadAsTheyWereWritten()
        Dim keyName As String = "HKEY_CURRENT_USER\" & HelperKey
        Registry.CurrentUser.DeleteSubKeyTree(HelperKey, False)
        Shell.RegistryHelper.SetValueIf(False, keyName, "Off", "1", "0")
        Shell.RegistryHelper.SetValueIf(True, keyName, "On", "1", "0")
        Shell.RegistryHelper.SetValueIf(True, keyName, "Stored", True, False)
        Assert.False(Shell.RegistryHelper.GetBoolValue(keyName, "Off"))
        Assert.True(Shell.RegistryHelper.GetBoolValue(keyName, "On"))
        Assert.True(Shell.RegistryHelper.GetBoolValue(keyName, "Stored"))
        Assert.False(Shell.RegistryHelper.IsValueTrue(keyName, "Off"))
        Assert.True(Shell.RegistryHelper.IsValueTrue(keyName, "On"))
        Registry.CurrentUser.DeleteSubKeyTree(HelperKey)
    End Sub

    ''' <summary>
    ''' A main form that takes long to make: a later start of the program comes in meanwhile.
    ''' </summary>
    Private Class SlowForm
        Inherits Form

        Public Sub New()
            Call New c.f.ApplicationHost(New String() {"b.txt"}, GetType(Form), ApplicationName.StartCenter) With {.SingleInstance = True}.Run()
            Threading.Thread.Sleep(1000)
        End Sub
    End Class

    <Fact>
    Public Sub ALaterStartBeforeTheWindowExistsReachesTheStartupHandlers()
        Dim handed As New List(Of String)
        Using run As New ProgramRun(Sub()
                                        Dim host As New c.f.ApplicationHost(New String() {"a.txt"}, GetType(SlowForm), ApplicationName.StartCenter) With {.SingleInstance = True}
                                        host.AddStartupHandler(Sub(sender, e) handed.AddRange(e.CommandLine))
                                        host.Run()
                                    End Sub)
            ProgramRun.WaitUntil(Function() run.Get(Function(f) handed.Count) = 1)
            Assert.Equal({"b.txt"}, handed)
        End Using
    End Sub
End Class
