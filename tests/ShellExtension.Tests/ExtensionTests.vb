Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes
Imports Microsoft.Win32
Imports App.Interop.ComInterfaces
Imports App.Interop.Native
Imports App.Interop.Structures
Imports ShellExtension
Imports TestKit

''' <summary>
''' The classes Explorer loads (028), called through the shell's interfaces as Explorer calls them,
''' on files and folders made for the test. Paths are handed over the Windows way, with "\".
''' </summary>
<Collection("Shell extension")>
Public Class ExtensionTests
    Implements IDisposable

    Private Const FirstId As Integer = 100
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "shellext-" & Guid.NewGuid().ToString("N")).Replace("/", "\")

    Public Sub New()
        Directory.CreateDirectory(P("sub"))
        File.WriteAllText(P("a.txt"), "hello")
        File.WriteAllText(P("b.log"), "log")
        ClearSettings()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
        ClearSettings()
    End Sub

    ''' <summary>
    ''' Empties the extension's keys; the keys themselves stay open in the extension.
    ''' </summary>
    Friend Shared Sub ClearSettings()
        For Each key As RegistryKey In {HandlerKeys.ContextMenuHandlerKey, HandlerKeys.ColumnHandlerKey, HandlerKeys.IconOverlayKey}
            Shell.RegistryHelper.DeleteSubKeys(key)
            For Each name As String In key.GetValueNames()
                key.DeleteValue(name)
            Next
        Next
        ContextMenuExtension.MarkCacheForUpdate()
    End Sub

    Private Function P(ByVal name As String) As String
        Return _folder & "\" & name
    End Function

    <Fact>
    Public Sub MenuOfAFileAFolderAndABackground()
        ProgramRun.Sta(Sub()
                           Dim file As String() = Texts(Query(Open(Nothing, P("a.txt"))))
                           Assert.Equal({"Open", "WellaLor", "Lung tung", "Copy đường dẫn", "Tính Checksum", "NTFS Link", "Số Link đến tập tin này"}, file.Take(7))
                           Assert.Contains("Chạy ( mở rộng )", file)
                           Assert.DoesNotContain("Mở thư mục", file)
                           Dim folder As String() = Texts(Query(Open(Nothing, P("sub"))))
                           Assert.Contains("Tạo HardLink", folder)
                           Assert.DoesNotContain("Chạy ( mở rộng )", folder)
                           Assert.Equal("Thêm thư mục", folder.Last())
                           ' The background has Go up at the top and the GoTo list at the end.
                           Dim background As String() = Texts(Query(Open(_folder)))
                           Assert.Equal("Lên trên", background.First())
                           Assert.Equal({"Mở thư mục", "Thêm thư mục", "Thay đổi các thư mục"}, background.Skip(background.Length - 3))
                           Assert.Contains("Đảo tên", Texts(Query(Open(Nothing, P("a.txt"), P("b.log")))))
                       End Sub)
    End Sub

    <Fact>
    Public Sub ClickingAnItemRunsWhatItNames()
        ProgramRun.Sta(Sub()
                           Assert.Equal(0, Click("Copy đường dẫn", 0, Nothing, P("a.txt"), P("b.log")))
                           Assert.Equal(P("a.txt") & vbCrLf & P("b.log"), Clipboard.GetText())
                           Clipboard.SetFileDropList(New Specialized.StringCollection From {P("a.txt")})
                           Assert.Equal(0, Click("Tạo HardLink", NativeFormatInfo.ControlDown, P("sub")))
                           File.WriteAllText(P("sub\a.txt"), "changed")
                           Assert.Equal("changed", File.ReadAllText(P("a.txt")))
                           Assert.Equal(0, Click("Thêm thư mục", 0, P("sub")))
                           Dim background As String() = Texts(Query(Open(_folder)))
                           Assert.Equal({"Mở thư mục", "Thêm thư mục", "Thay đổi các thư mục", "----", "sub"}, background.Skip(background.Length - 5))
                       End Sub)
    End Sub

    <Fact>
    Public Sub CopyPathWithShiftTakesTheStoredSeparatorPrefixAndSuffix()
        Dim copyPath As RegistryKey = HandlerKeys.ContextMenuHandlerKey.CreateSubKey("CopyPath")
        copyPath.SetValue("Separator", ";")
        copyPath.SetValue("Prefix", "<")
        copyPath.SetValue("Subfix", ">")
        ProgramRun.Sta(Sub()
                           Click("Copy đường dẫn", NativeFormatInfo.ShiftDown, Nothing, P("a.txt"), P("b.log"))
                           Assert.Equal("<" & P("a.txt") & ">;<" & P("b.log") & ">", Clipboard.GetText())
                       End Sub)
    End Sub

    <Fact>
    Public Sub ACommandNotOfTheMenuFails()
        ProgramRun.Sta(Sub()
                           Dim extension As ContextMenuExtension = Open(Nothing, P("a.txt"))
                           Query(extension)
                           Dim handler As IDataObjectHandler = extension
                           Assert.Equal(&H80004005, handler.SetDataFormat(New NativeFormatInfo With {.Verb = Marshal.StringToHGlobalAnsi("open")}))
                           Assert.Equal(&H80004005, handler.SetDataFormat(New NativeFormatInfo With {.Verb = New IntPtr(999)}))
                       End Sub)
    End Sub

    <Fact>
    Public Sub HelpTextIsCutToTheBufferAndWrittenInTheCharactersAsked()
        ProgramRun.Sta(Sub()
                           Dim extension As ContextMenuExtension = Open(Nothing, P("a.txt"))
                           Dim id As Integer = FindId(Query(extension), "Copy đường dẫn") - FirstId
                           Dim help As IntPtr = Marshal.AllocHGlobal(256)
                           Try
                               Marshal.Copy(Enumerable.Repeat(CByte(&H2A), 256).ToArray(), 0, help, 256)
                               DirectCast(extension, IDataObjectHandler).ProcessDataRequest(id, NativeFormatSpec.HELPTEXTW, 0, help, 10)
                               Assert.Equal("Copy file", Marshal.PtrToStringUni(help))
                               Assert.Equal(&H2A, Marshal.ReadByte(help, 20))
                               DirectCast(extension, IDataObjectHandler).ProcessDataRequest(id, NativeFormatSpec.HELPTEXTA, 0, help, 10)
                               Assert.Equal("Copy file", Marshal.PtrToStringAnsi(help))
                           Finally
                               Marshal.FreeHGlobal(help)
                           End Try
                       End Sub)
    End Sub

    <Fact>
    Public Sub EachOverlayShowsForItsKindOfItem()
        Process.Start("ln", "-s """ & P("sub").Replace("\", "/") & """ """ & P("jlink").Replace("\", "/") & """").WaitForExit()
        Process.Start("ln", """" & P("a.txt").Replace("\", "/") & """ """ & P("a2.txt").Replace("\", "/") & """").WaitForExit()
        File.Copy(GetType(ContextMenuExtension).Assembly.Location, P("tool.exe"))
        File.Copy(GetType(ContextMenuExtension).Assembly.Location, P("tool.bin"))
        File.WriteAllText(P("notes.dll"), "text")
        Assert.Equal({"jlink"}, Shown(New JunctionOverlay()))
        Assert.Equal({"a.txt", "a2.txt"}, Shown(New HardLinkOverlay()))
        Assert.Equal({"tool.exe"}, Shown(New AssemblyOverlay()))
        ' Without the extension filter, any managed file has it.
        AssemblyOverlay.SetEnableFilter(False)
        Assert.Equal({"tool.bin", "tool.exe"}, Shown(New AssemblyOverlay()))
    End Sub

    <Fact>
    Public Sub EachOverlayGivesItsIconPathEndedByANull()
        For Each overlay As IPathResolver In New IPathResolver() {New JunctionOverlay(), New HardLinkOverlay(), New AssemblyOverlay()}
            Dim icon As IntPtr = Marshal.AllocHGlobal(520)
            Try
                overlay.ResolveHandleRange(icon, 260, 0, 0)
                Assert.EndsWith(".ico", Marshal.PtrToStringUni(icon))
            Finally
                Marshal.FreeHGlobal(icon)
            End Try
        Next
    End Sub

    <Fact>
    Public Sub ColumnGivesTheChecksumByTheMethodChosenUpToTheSizeLimit()
        Assert.Equal("5D41402ABC4B2A76B9719D911017C592", Checksum("a.txt"))
        Assert.Null(Checksum("sub"))
        ColumnHandler.SetChecksumMethod(0)
        Assert.Equal("062C0215", Checksum("a.txt"))
        ColumnHandler.SetChecksumMethod(4)
        Assert.Equal("2CF24DBA5FB0A30E26E83B2AC5B9E29E1B161E5C1FA7425E73043362938B9824", Checksum("a.txt"))
        ColumnHandler.SetMaxFileSize(0)
        Assert.Null(Checksum("a.txt"))
    End Sub

    Private Function Checksum(ByVal name As String) As String
        Dim column As IStorageInfoProvider = New ColumnHandler()
        Dim init As New NativePathInfo With {.FullPath = _folder}
        column.GetVolumeInfo(init)
        Dim info As NativeStreamInfo
        Assert.Equal(0, column.GetItemDetails(0, info))
        Assert.Equal(1, column.GetItemDetails(1, info))
        column.GetItemDetails(0, info)
        Dim item As New NativePropertyKey With {.File = P(name), .Attributes = CInt(File.GetAttributes(P(name)))}
        Dim value As Object = Nothing
        Return If(column.GetPropertyValue(info.Column, item, value) = 0, CStr(value), Nothing)
    End Function

    ''' <summary>
    ''' The items of the folder the overlay shows on, after Explorer asked it for its icon.
    ''' </summary>
    Private Function Shown(ByVal overlay As IPathResolver) As String()
        Dim icon As IntPtr = Marshal.AllocHGlobal(520)
        Dim index, flags As Integer
        overlay.ResolveHandleRange(icon, 260, index, flags)
        Marshal.FreeHGlobal(icon)
        Return Directory.GetFileSystemEntries(_folder).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n, StringComparer.Ordinal).Where(Function(n) overlay.ResolvePath(P(n), CInt(File.GetAttributes(P(n)))) = 0).ToArray()
    End Function

#Region " Explorer's side "
    ''' <summary>
    ''' A new extension, initialized for a folder's background or for the files selected.
    ''' </summary>
    Friend Shared Function Open(ByVal background As String, ByVal ParamArray files As String()) As ContextMenuExtension
        Dim extension As New ContextMenuExtension()
        Dim data As IntPtr = If(files.Length = 0, IntPtr.Zero, Marshal.GetIUnknownForObject(New DropData(files)))
        DirectCast(extension, ISimpleCallback).InvokeCallback(If(background Is Nothing, IntPtr.Zero, ILCreateFromPath(background)), data, IntPtr.Zero)
        Return extension
    End Function

    ''' <summary>
    ''' Explorer's menu (Open, a separator, Properties) with the extension's items after Open.
    ''' </summary>
    Friend Shared Function Query(ByVal extension As ContextMenuExtension) As IntPtr
        Dim menu As IntPtr = CreatePopupMenu()
        For Each text As String In {"Open", Nothing, "Properties"}
            Dim item As New MenuInfo With {.Size = Marshal.SizeOf(GetType(MenuInfo)), .Mask = &H142, .Type = If(text Is Nothing, &H800, 0), .Id = 1, .Text = Marshal.StringToHGlobalUni(text)}
            InsertMenuItem(menu, -1, True, item)
        Next
        DirectCast(extension, IDataObjectHandler).EnumerateData(menu, 1, FirstId, &H7FFF, 0)
        Return menu
    End Function

    ''' <summary>
    ''' The texts of the menu's items, each submenu after its item; a separator is "----", the
    ''' description panel of a submenu is left out.
    ''' </summary>
    Friend Shared Function Texts(ByVal menu As IntPtr) As String()
        Dim list As New List(Of String)
        For Each item As MenuInfo In Items(menu)
            Dim text As String = Marshal.PtrToStringUni(item.Text)
            If (item.Type And &H800) <> 0 Then list.Add("----") Else If Not String.IsNullOrEmpty(text) Then list.Add(text)
            If item.SubMenu <> IntPtr.Zero Then list.AddRange(Texts(item.SubMenu))
        Next
        Return list.ToArray()
    End Function

    Private Shared Function Items(ByVal menu As IntPtr) As IEnumerable(Of MenuInfo)
        Return Enumerable.Range(0, GetMenuItemCount(menu)).Select(Function(position)
                                                                      Dim item As New MenuInfo With {.Size = Marshal.SizeOf(GetType(MenuInfo)), .Mask = &H147, .Text = Marshal.AllocHGlobal(512), .TextLength = 256}
                                                                      GetMenuItemInfo(menu, position, True, item)
                                                                      Return item
                                                                  End Function).ToArray()
    End Function

    Private Shared Function FindId(ByVal menu As IntPtr, ByVal text As String) As Integer
        For Each item As MenuInfo In Items(menu)
            If Marshal.PtrToStringUni(item.Text) = text Then Return item.Id
            If item.SubMenu <> IntPtr.Zero AndAlso FindId(item.SubMenu, text) >= 0 Then Return FindId(item.SubMenu, text)
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Clicks the item of the selection's menu (Shift or Ctrl held as the mask gives); the
    ''' extension's answer.
    ''' </summary>
    Friend Shared Function Click(ByVal text As String, ByVal mask As UInteger, ByVal background As String, ByVal ParamArray files As String()) As Integer
        Dim extension As ContextMenuExtension = Open(background, files)
        Dim id As Integer = FindId(Query(extension), text)
        Assert.NotEqual(-1, id)
        Return DirectCast(extension, IDataObjectHandler).SetDataFormat(New NativeFormatInfo With {.Mask = mask, .Verb = New IntPtr(id - FirstId)})
    End Function

    ''' <summary>
    ''' The selection as Explorer hands it over: CF_HDROP data, a DROPFILES block of the paths.
    ''' </summary>
    Private Class DropData
        Implements System.Runtime.InteropServices.ComTypes.IDataObject
        Private ReadOnly files As String()

        Public Sub New(ByVal files As String())
            Me.files = files
        End Sub

        Public Sub GetData(ByRef format As FORMATETC, ByRef medium As STGMEDIUM) Implements System.Runtime.InteropServices.ComTypes.IDataObject.GetData
            Dim list As Byte() = Text.Encoding.Unicode.GetBytes(String.Join(vbNullChar, files) & vbNullChar & vbNullChar)
            Dim drop As IntPtr = Marshal.AllocHGlobal(20 + list.Length)
            Marshal.Copy(New Integer() {20, 0, 0, 0, 1}, 0, drop, 5)
            Marshal.Copy(list, 0, drop + 20, list.Length)
            medium = New STGMEDIUM With {.tymed = TYMED.TYMED_HGLOBAL, .unionmember = drop}
        End Sub

        Public Sub GetDataHere(ByRef format As FORMATETC, ByRef medium As STGMEDIUM) Implements System.Runtime.InteropServices.ComTypes.IDataObject.GetDataHere
        End Sub
        Public Function QueryGetData(ByRef format As FORMATETC) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.QueryGetData
            Return 0
        End Function
        Public Function GetCanonicalFormatEtc(ByRef formatIn As FORMATETC, ByRef formatOut As FORMATETC) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.GetCanonicalFormatEtc
            Return 1
        End Function
        Public Sub SetData(ByRef format As FORMATETC, ByRef medium As STGMEDIUM, ByVal release As Boolean) Implements System.Runtime.InteropServices.ComTypes.IDataObject.SetData
        End Sub
        Public Function EnumFormatEtc(ByVal direction As DATADIR) As IEnumFORMATETC Implements System.Runtime.InteropServices.ComTypes.IDataObject.EnumFormatEtc
            Return Nothing
        End Function
        Public Function DAdvise(ByRef format As FORMATETC, ByVal advf As ADVF, ByVal sink As IAdviseSink, ByRef connection As Integer) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.DAdvise
            Return 1
        End Function
        Public Sub DUnadvise(ByVal connection As Integer) Implements System.Runtime.InteropServices.ComTypes.IDataObject.DUnadvise
        End Sub
        Public Function EnumDAdvise(ByRef enumAdvise As IEnumSTATDATA) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.EnumDAdvise
            Return 1
        End Function
    End Class

    <StructLayout(LayoutKind.Sequential)>
    Private Structure MenuInfo
        Public Size, Mask, Type, State, Id As Integer
        Public SubMenu, CheckedBitmap, UncheckedBitmap, Data, Text As IntPtr
        Public TextLength As Integer
        Public Bitmap As IntPtr
    End Structure

    <DllImport("user32")>
    Private Shared Function CreatePopupMenu() As IntPtr
    End Function
    <DllImport("user32")>
    Private Shared Function GetMenuItemCount(ByVal menu As IntPtr) As Integer
    End Function
    <DllImport("user32", EntryPoint:="GetMenuItemInfoW")>
    Private Shared Function GetMenuItemInfo(ByVal menu As IntPtr, ByVal item As Integer, ByVal byPosition As Boolean, ByRef info As MenuInfo) As Boolean
    End Function
    <DllImport("user32", EntryPoint:="InsertMenuItemW")>
    Private Shared Function InsertMenuItem(ByVal menu As IntPtr, ByVal item As Integer, ByVal byPosition As Boolean, ByRef info As MenuInfo) As Boolean
    End Function
    <DllImport("shell32", CharSet:=CharSet.Unicode, EntryPoint:="ILCreateFromPathW")>
    Private Shared Function ILCreateFromPath(ByVal path As String) As IntPtr
    End Function
#End Region
End Class
