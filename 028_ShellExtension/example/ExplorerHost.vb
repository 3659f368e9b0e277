Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes
Imports App.Interop.ComInterfaces
Imports App.Interop.Native
Imports App.Interop.Structures
Imports ShellExtension

''' <summary>
''' Plays Explorer's part for the shell extension (028): makes files and folders in a scratch
''' folder, creates each class of the extension and calls it through the shell's interfaces as
''' Explorer does, and prints what comes back: the menus, what a click does, the overlays and the
''' checksum column.
''' </summary>
Module ExplorerHost
    Private Const FirstId As Integer = 100
    Private folder As String

    <STAThread()>
    Sub Main()
        ' Explorer hands over Windows paths; MONO_IOMAP=all maps them to this file system.
        folder = Path.Combine(Path.GetTempPath(), "explorer-host").Replace("/", "\")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(F("sub"))
        File.WriteAllText(F("a.txt"), "hello")
        File.WriteAllText(F("b.log"), "log")
        File.Copy(GetType(ContextMenuExtension).Assembly.Location, F("tool.exe"))
        File.WriteAllText(F("notes.dll"), "not a program")
        Process.Start("ln", "-s """ & F("sub").Replace("\", "/") & """ """ & F("jlink").Replace("\", "/") & """").WaitForExit()
        Console.WriteLine("Scratch folder: " & folder)

        ShowMenu("a file", Nothing, F("a.txt"))
        ShowMenu("a folder", Nothing, F("sub"))
        ShowMenu("two files", Nothing, F("a.txt"), F("b.log"))
        ShowMenu("the folder's background", folder)

        Console.WriteLine()
        Console.WriteLine("== Clicks")
        Click("Copy đường dẫn", 0, Nothing, F("a.txt"), F("b.log"))
        Console.WriteLine("   clipboard: " & Clipboard.GetText().Replace(vbCrLf, " | "))
        Clipboard.SetFileDropList(New Specialized.StringCollection From {F("a.txt")})
        Click("Tạo HardLink", NativeFormatInfo.ControlDown, F("sub"))
        Console.WriteLine("   sub\a.txt is a link of a.txt: " & File.Exists(F("sub\a.txt")))
        Dim bookmarks As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\SampleVendor\WellaLor\BelvaNia\ContextMenuHandler\GoTo")
        Dim saved As Integer = bookmarks.SubKeyCount
        Click("Thêm thư mục", 0, F("sub"))
        Console.WriteLine("   the GoTo list now:")
        PrintMenu(Query(Open(folder)), "     ", "Mở thư mục")
        ' The bookmark the click added goes again, so the next run shows the same.
        For Each name As String In bookmarks.GetSubKeyNames().Skip(saved)
            bookmarks.DeleteSubKeyTree(name)
        Next
        Click("Copy đường dẫn", NativeFormatInfo.ControlDown, Nothing, F("a.txt"))
        ' The tools' items start the suite's programs beside the extension (the suite folder).
        Click("Đổi tên tập tin", 0, Nothing, F("a.txt"), F("b.log"))
        Click("Chia nhỏ tập tin", 0, Nothing, F("a.txt"))

        Console.WriteLine()
        Console.WriteLine("== Icon overlays (yes = the overlay shows)")
        For Each overlay As IPathResolver In New IPathResolver() {New JunctionOverlay(), New HardLinkOverlay(), New AssemblyOverlay()}
            Dim icon As IntPtr = Marshal.AllocHGlobal(520)
            Dim index, flags As Integer
            overlay.ResolveHandleRange(icon, 260, index, flags)
            Console.WriteLine(overlay.GetType().Name & " (icon " & Marshal.PtrToStringUni(icon) & ")")
            Marshal.FreeHGlobal(icon)
            For Each name As String In {"a.txt", "b.log", "sub", "jlink", "tool.exe", "notes.dll"}
                Console.WriteLine("   " & name.PadRight(10) & If(overlay.ResolvePath(F(name), CInt(File.GetAttributes(F(name)))) = 0, "yes", "no"))
            Next
        Next

        Console.WriteLine()
        Console.WriteLine("== Checksum column")
        Dim column As IStorageInfoProvider = New ColumnHandler()
        Dim init As New NativePathInfo With {.FullPath = folder}
        column.GetVolumeInfo(init)
        Dim info As NativeStreamInfo
        column.GetItemDetails(0, info)
        Console.WriteLine("column """ & info.Title & """ (" & info.Description & ")")
        For Each name As String In {"a.txt", "sub"}
            Dim item As New NativePropertyKey With {.File = F(name), .Attributes = CInt(File.GetAttributes(F(name)))}
            Dim value As Object = Nothing
            Dim result As Integer = column.GetPropertyValue(info.Column, item, value)
            Console.WriteLine("   " & name.PadRight(10) & If(result = 0, CStr(value), "(none)"))
        Next
    End Sub

    Private Function F(ByVal name As String) As String
        Return folder & "\" & name
    End Function

    ''' <summary>
    ''' A new extension, initialized as Explorer does it: for the background of a folder (its
    ''' item id list), or for the files selected (a data object with their CF_HDROP list).
    ''' </summary>
    Private Function Open(ByVal background As String, ByVal ParamArray files As String()) As ContextMenuExtension
        Dim extension As New ContextMenuExtension()
        Dim data As IntPtr = If(files.Length = 0, IntPtr.Zero, Marshal.GetIUnknownForObject(New DropData(files)))
        DirectCast(extension, ISimpleCallback).InvokeCallback(If(background Is Nothing, IntPtr.Zero, ILCreateFromPath(background)), data, IntPtr.Zero)
        Return extension
    End Function

    ''' <summary>
    ''' Explorer's own menu (Open, a separator, Properties), with the extension's items put in
    ''' after Open.
    ''' </summary>
    Private Function Query(ByVal extension As ContextMenuExtension) As IntPtr
        Dim menu As IntPtr = CreatePopupMenu()
        For Each text As String In {"Open", Nothing, "Properties"}
            Dim item As New MenuInfo With {.Size = Marshal.SizeOf(GetType(MenuInfo)), .Mask = &H142, .Type = If(text Is Nothing, &H800, 0), .Id = 1, .Text = Marshal.StringToHGlobalUni(text)}
            InsertMenuItem(menu, -1, True, item)
        Next
        DirectCast(extension, IDataObjectHandler).EnumerateData(menu, 1, FirstId, &H7FFF, 0)
        Return menu
    End Function

    Private Sub ShowMenu(ByVal title As String, ByVal background As String, ByVal ParamArray files As String())
        Console.WriteLine()
        Console.WriteLine("== Menu for " & title)
        Dim extension As ContextMenuExtension = Open(background, files)
        PrintMenu(Query(extension), "   ", Nothing, extension)
    End Sub

    ''' <summary>
    ''' Prints the menu as Explorer shows it (owner-drawn items by their text), each item of the
    ''' extension with its help text (Explorer asks none for a separator); only the submenu named
    ''' when one is.
    ''' </summary>
    Private Sub PrintMenu(ByVal menu As IntPtr, ByVal indent As String, ByVal only As String, Optional ByVal extension As ContextMenuExtension = Nothing)
        For position As Integer = 0 To GetMenuItemCount(menu) - 1
            Dim item As MenuInfo = ReadItem(menu, position)
            Dim text As String = Marshal.PtrToStringUni(item.Text)
            Marshal.FreeHGlobal(item.Text)
            If only IsNot Nothing Then
                If text = only Then PrintMenu(item.SubMenu, indent, Nothing)
                If item.SubMenu <> IntPtr.Zero Then PrintMenu(item.SubMenu, indent, only)
                Continue For
            End If
            Dim line As String
            If (item.Type And &H800) <> 0 Then
                line = "----"
            ElseIf String.IsNullOrEmpty(text) Then
                line = "[description panel]"
            Else
                line = text & If((item.State And 3) <> 0, " (disabled)", "")
            End If
            If extension IsNot Nothing AndAlso item.Id > FirstId AndAlso item.SubMenu = IntPtr.Zero AndAlso (item.State And 3) = 0 AndAlso (item.Type And &H800) = 0 Then
                Dim help As IntPtr = Marshal.AllocHGlobal(1024)
                Dim reserved As Integer
                DirectCast(extension, IDataObjectHandler).ProcessDataRequest(item.Id - FirstId, NativeFormatSpec.HELPTEXTW, reserved, help, 512)
                line &= "   - " & Marshal.PtrToStringUni(help)
                Marshal.FreeHGlobal(help)
            End If
            Console.WriteLine(indent & line)
            If item.SubMenu <> IntPtr.Zero Then PrintMenu(item.SubMenu, indent & "   ", Nothing, extension)
        Next
    End Sub

    Private Function ReadItem(ByVal menu As IntPtr, ByVal position As Integer) As MenuInfo
        Dim item As New MenuInfo With {.Size = Marshal.SizeOf(GetType(MenuInfo)), .Mask = &H147, .Text = Marshal.AllocHGlobal(512), .TextLength = 256}
        GetMenuItemInfo(menu, position, True, item)
        Return item
    End Function

    ''' <summary>
    ''' The command id of the item with the text, in the menu or its submenus; -1 when none.
    ''' </summary>
    Private Function FindId(ByVal menu As IntPtr, ByVal text As String) As Integer
        For position As Integer = 0 To GetMenuItemCount(menu) - 1
            Dim item As MenuInfo = ReadItem(menu, position)
            Dim itemText As String = Marshal.PtrToStringUni(item.Text)
            Marshal.FreeHGlobal(item.Text)
            If itemText = text Then Return item.Id
            If item.SubMenu <> IntPtr.Zero AndAlso FindId(item.SubMenu, text) >= 0 Then Return FindId(item.SubMenu, text)
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Clicks the item with the text in the menu of the selection (Shift or Ctrl held as mask
    ''' gives), as Explorer invokes it, and prints the program a click starts.
    ''' </summary>
    Private Sub Click(ByVal text As String, ByVal mask As UInteger, ByVal background As String, ByVal ParamArray files As String())
        Dim extension As ContextMenuExtension = Open(background, files)
        Dim id As Integer = FindId(Query(extension), text)
        Dim before As Integer() = Children()
        Dim result As Integer = DirectCast(extension, IDataObjectHandler).SetDataFormat(New NativeFormatInfo With {.Mask = mask, .Verb = New IntPtr(id - FirstId)})
        Console.WriteLine(text & If(mask = 0, "", " (Ctrl)") & " on " & If(background, String.Join(", ", files.Select(AddressOf Path.GetFileName))) & ": " & If(result = 0, "done", "failed (" & result.ToString("X8") & ")"))
        Threading.Thread.Sleep(1000)
        For Each child As Integer In Children().Except(before)
            Console.WriteLine("   started: " & File.ReadAllText("/proc/" & child & "/cmdline").Replace(vbNullChar, " ").Trim())
            Process.GetProcessById(child).Kill()
        Next
    End Sub

    ''' <summary>
    ''' The processes this one started (Linux: by the parent id in /proc).
    ''' </summary>
    Private Function Children() As Integer()
        Dim own As String = CStr(Process.GetCurrentProcess().Id)
        Return Directory.GetDirectories("/proc").Select(AddressOf Path.GetFileName).Where(Function(n) IsNumeric(n) AndAlso File.Exists("/proc/" & n & "/stat")).Where(Function(n)
                                                                                                                                                                   Try
                                                                                                                                                                       Return File.ReadAllText("/proc/" & n & "/stat").Split(")"c).Last().Split(" "c)(2) = own
                                                                                                                                                                   Catch ex As IOException
                                                                                                                                                                       Return False
                                                                                                                                                                   End Try
                                                                                                                                                               End Function).Select(AddressOf Integer.Parse).ToArray()
    End Function

    ''' <summary>
    ''' The selection as Explorer hands it over: a data object whose CF_HDROP data is a DROPFILES
    ''' block with the paths.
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
            Return If(format.cfFormat = 15, 0, 1)
        End Function
        Public Function GetCanonicalFormatEtc(ByRef formatIn As FORMATETC, ByRef formatOut As FORMATETC) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.GetCanonicalFormatEtc
            formatOut = formatIn
            Return 1
        End Function
        Public Sub SetData(ByRef format As FORMATETC, ByRef medium As STGMEDIUM, ByVal release As Boolean) Implements System.Runtime.InteropServices.ComTypes.IDataObject.SetData
        End Sub
        Public Function EnumFormatEtc(ByVal direction As DATADIR) As IEnumFORMATETC Implements System.Runtime.InteropServices.ComTypes.IDataObject.EnumFormatEtc
            Return Nothing
        End Function
        Public Function DAdvise(ByRef format As FORMATETC, ByVal advf As ADVF, ByVal sink As IAdviseSink, ByRef connection As Integer) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.DAdvise
            Return &H80004001
        End Function
        Public Sub DUnadvise(ByVal connection As Integer) Implements System.Runtime.InteropServices.ComTypes.IDataObject.DUnadvise
        End Sub
        Public Function EnumDAdvise(ByRef enumAdvise As IEnumSTATDATA) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.EnumDAdvise
            Return &H80004001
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
    Private Function CreatePopupMenu() As IntPtr
    End Function
    <DllImport("user32")>
    Private Function GetMenuItemCount(ByVal menu As IntPtr) As Integer
    End Function
    <DllImport("user32", EntryPoint:="GetMenuItemInfoW")>
    Private Function GetMenuItemInfo(ByVal menu As IntPtr, ByVal item As Integer, ByVal byPosition As Boolean, ByRef info As MenuInfo) As Boolean
    End Function
    <DllImport("user32", EntryPoint:="InsertMenuItemW")>
    Private Function InsertMenuItem(ByVal menu As IntPtr, ByVal item As Integer, ByVal byPosition As Boolean, ByRef info As MenuInfo) As Boolean
    End Function
    <DllImport("shell32", CharSet:=CharSet.Unicode, EntryPoint:="ILCreateFromPathW")>
    Private Function ILCreateFromPath(ByVal path As String) As IntPtr
    End Function
End Module
