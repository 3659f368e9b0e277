Imports BelvaNia
Imports Microsoft.Win32
Imports System.IO
Imports System.Runtime.InteropServices
Imports Shell.a.a

Partial Public NotInheritable Class ContextMenuExtension
  Private Const E_FAIL As Integer = &H80004005

#Region " Implements IContextMenu3 "
  ''' <summary>
  ''' The messages of the owner-drawn items: their size, and their painting, which also paints
  ''' the selected item's description into its submenu's description panel.
  ''' </summary>
  Private Function a(ByVal message As NativeEventSource, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByRef result As IntPtr) As Integer Implements IExtendedSink.SubmitEvent
    If rootMenu Is Nothing Then Return 0
    Select Case message
      Case NativeEventSource.WM_MEASUREITEM
        Dim measure As MeasureItemStruct = DirectCast(Marshal.PtrToStructure(lParam, GetType(MeasureItemStruct)), MeasureItemStruct)
        Dim item As ShellMenuItem = TryCast(DirectCast(rootMenu, IMenuItemCollection).FindItem(measure.ItemId), ShellMenuItem)
        If item Is Nothing Then Return 0
        Using canvas As Graphics = Graphics.FromHwnd(IntPtr.Zero)
          Dim size As Size = item.Measure(canvas)
          measure.ItemWidth = size.Width
          measure.ItemHeight = size.Height
        End Using
        Marshal.StructureToPtr(measure, lParam, False)
        result = New IntPtr(1)
      Case NativeEventSource.WM_DRAWITEM
        Dim draw As DrawItemStruct = DirectCast(Marshal.PtrToStructure(lParam, GetType(DrawItemStruct)), DrawItemStruct)
        Dim item As ShellMenuItem = TryCast(DirectCast(rootMenu, IMenuItemCollection).FindItem(draw.ItemId), ShellMenuItem)
        If item Is Nothing Then Return 0
        Dim bounds As Rectangle = Rectangle.FromLTRB(draw.Bounds.Left, draw.Bounds.Top, draw.Bounds.Right, draw.Bounds.Bottom)
        Dim selected As Boolean = (draw.ItemState And 1) <> 0 ' ODS_SELECTED
        Using canvas As Graphics = Graphics.FromHdc(draw.Dc)
          item.SetBounds(bounds)
          item.DrawItem(canvas, bounds, selected)
          Dim list As MenuItemList = TryCast(item.Parent, MenuItemList)
          If selected AndAlso list IsNot Nothing AndAlso list.HasCustomItem() AndAlso list.GetCustomItem() IsNot item Then
            list.GetCustomItem().Description = item.Description
            list.GetCustomItem().Draw(canvas, False)
          End If
        End Using
        result = New IntPtr(1)
    End Select
  End Function

  ''' <summary>
  ''' Runs the command of the item clicked: the verb is the item's offset from the first id.
  ''' Shift and Ctrl held at the click choose the variants the items describe.
  ''' </summary>
  Private Function InvokeCommand(ByVal info As NativeFormatInfo) As Integer Implements IDataObjectHandler.SetDataFormat
    ' A verb given as text (its high word set) is none of this menu's commands.
    If (info.Verb.ToInt64() And &HFFFF0000L) <> 0 OrElse rootMenu Is Nothing Then Return E_FAIL
    Dim item As ShellMenuItem = TryCast(DirectCast(rootMenu, IMenuItemCollection).FindItem(info.Verb.ToInt32() + firstCommandId), ShellMenuItem)
    If item Is Nothing Then Return E_FAIL
    ownerWindow = info.Window
    isShiftDown = (info.Mask And NativeFormatInfo.ShiftDown) <> 0
    isCtrlDown = (info.Mask And NativeFormatInfo.ControlDown) <> 0
    Try
      RunCommand(item)
    Catch ex As Exception
      ErrorLog.a(Reflection.Assembly.GetExecutingAssembly, ex)
      Return E_FAIL
    End Try
  End Function

  Private Sub RunCommand(ByVal item As ShellMenuItem)
    Select Case item.MenuId
      Case MenuID.GoUp
        BrowseTo(Path.GetDirectoryName(selectedPath))
      Case MenuID.CopyPath
        CopyPath()
      Case MenuID.CommandPrompt
        ' A program's prompt opens in its folder.
        ShellHelper.StartProcess(DirectCast(Nothing, String), "cmd.exe", "/K cd /d """ & If(selectionKind = ShellFlags.SystemFile, Path.GetDirectoryName(selectedPath), selectedPath) & "\""")
      Case MenuID.SwapName
        SwapNames()
      Case MenuID.RunAsConstrainedUser
        Global.c.ProcessLauncher.Launch(Global.c.a.a.SaferLevel.SAFER_LEVELID_CONSTRAINED, selectedPath, Nothing)
      Case MenuID.SelectItems
        Call New ExplorerItemSelectorForm().Show()
      Case MenuID.MapToDrive
        MapToDrive()
      Case MenuID.UnmapDrive
        KernelNative.DefineDosDevice(2, selectedPath, Nothing) ' DDD_REMOVE_DEFINITION
      Case MenuID.Checksum
        MenuLabels.a(ApplicationName.Checksum, If(isCtrlDown, "/NoUI ", "") & GetQuotedPath())
      Case MenuID.AddToSendTo
        ShowOptions(UIParameter.SendToShortcut, GetQuotedPath())
      Case MenuID.CreateSpecialFolder
        MenuLabels.a(ApplicationName.SpecialFolderCreator, GetQuotedPath())
      Case MenuID.CascadeOnStartMenu
        ShowOptions(UIParameter.StartMenuFolderShortcut, GetQuotedPath())
      Case MenuID.ExploreRoot
        ShellHelper.StartProcess(DirectCast(Nothing, String), "explorer.exe", "/e,/root," & GetQuotedPath())
      Case MenuID.HardLinkCount
        MessageNative.MessageBoxEx(ownerWindow, CStr(GetLinkCount(selectedPath)), item.Text, MessageBoxIcon.Information, 0)
      Case MenuID.CreateHardLink
        CreateHardLinks()
      Case MenuID.CreateJunction
        CreateJunctions()
      Case MenuID.JunctionTarget
        BrowseTo(JunctionNative.GetJunctionTarget(selectedPath))
      Case MenuID.DeleteJunction
        JunctionNative.RemoveJunction(selectedPath)
      Case MenuID.DeleteOnReboot
        MenuLabels.a(ApplicationName.DeleteOnReboot, "/DeleteOnReboot " & GetQuotedPaths())
      Case MenuID.FileRenamer
        MenuLabels.a(ApplicationName.FileRenamer, GetQuotedPaths())
      Case MenuID.FileSplitter
        MenuLabels.a(ApplicationName.FileSplitter, "/S " & GetQuotedPaths())
      Case MenuID.FilesJoiner
        MenuLabels.a(ApplicationName.FileSplitter, "/J " & If(isShiftDown, "/A ", "") & GetQuotedPaths())
      Case MenuID.FileEncryptor, MenuID.FileDecryptor, MenuID.ExeLocker
        MenuLabels.a(ApplicationName.FileEncryptor, "/" & item.MenuId.ToString() & " " & GetQuotedPaths())
      Case MenuID.RunEx
        RunEx()
      Case MenuID.SecureDelete
        MenuLabels.a(ApplicationName.SecureDelete, GetQuotedPaths())
      Case MenuID.TimeAttributes
        MenuLabels.a(ApplicationName.TimeAttributes, "/DateTimeAttributes " & If(isCtrlDown, "/S ", "") & GetQuotedPaths())
      Case MenuID.ClearSystemCache
        ClearSystemCache()
      Case MenuID.TrimWorkingSet
        TrimWorkingSets()
      Case MenuID.ClearClipboard
        Clipboard.Clear()
      Case MenuID.UpdateCache
        ReloadConfig()
      Case MenuID.GoToAddFolder
        AddGoToFolder()
      Case MenuID.GoToManageFolderList
        ShowOptions(UIParameter.ManageGoToFolderList)
      Case MenuID.GoToFolder, MenuID.Custom, MenuID.CustomExplorer
        OpenShortcut(item.RegistryData)
    End Select
  End Sub

  <StructLayout(LayoutKind.Sequential)>
  Private Structure MeasureItemStruct
    Public ControlType, ControlId, ItemId, ItemWidth, ItemHeight As Integer
    Public ItemData As IntPtr
  End Structure

  <StructLayout(LayoutKind.Sequential)>
  Private Structure DrawItemStruct
    Public ControlType, ControlId, ItemId, ItemAction, ItemState As Integer
    Public Window, Dc As IntPtr
    Public Bounds As NativeTransferTarget
    Public ItemData As IntPtr
  End Structure
#End Region

#Region " Items "
  ''' <summary>
  ''' Readies a root item for this menu: the GoTo submenu gets the bookmarks as they are now,
  ''' then PrepareItem gives ids and visibility for this selection. Every item counts as shown
  ''' until then, so each gets an id of this menu, as in the menu built first.
  ''' </summary>
  Private Sub ny(ByVal item As ShellMenuItem)
    If item.MenuId = MenuID.[GoTo] Then
      Dim menu As MenuItemList = DirectCast(item.SubItems, MenuItemList)
      For Each child As ShellMenuItem In menu.Items.ToArray()
        If child.MenuId = MenuID.GoToFolder OrElse (child.IsSeparator() AndAlso child.MenuId = MenuID.GoUp) Then child.Detach()
      Next
      FillGoToMenu(menu)
    End If
    ShowAll(item)
    PrepareItem(item)
  End Sub

  Private Shared Sub ShowAll(ByVal item As ShellMenuItem)
    item.SetVisible(True)
    For Each child As ShellMenuItem In item.SubItems
      ShowAll(child)
    Next
  End Sub

  ''' <summary>
  ''' Whether the item stays in the menu: an item the user switched off in the editor goes, and
  ''' so do the switched-off items of its submenus.
  ''' </summary>
  Private Function b(ByVal item As ShellMenuItem) As Boolean
    If Not item.IsMainItem() Then Return False
    For Each child As ShellMenuItem In item.SubItems.Items.ToArray()
      If Not b(child) Then child.Detach()
    Next
    Return True
  End Function

  ''' <summary>
  ''' Readies a custom item: a folder to browse gets its content as submenu (with the content of
  ''' its subfolders for the second browse type), and the item the icon of its target.
  ''' </summary>
  Private Sub od(ByVal item As ShellMenuItem)
    If item.RegistryData IsNot Nothing Then
      If item.RegistryData.TargetType = Phase.Paused OrElse item.RegistryData.TargetType = Phase.Stopping Then
        Dim content As ShellMenuItem() = LoadFolderItems(item.RegistryData.Target, item.RegistryData.TargetType = Phase.Stopping)
        If content IsNot Nothing Then item.SubItems.AddRange(content)
      End If
      SetIcon(item, item.RegistryData.Target)
    End If
    For Each child As ShellMenuItem In item.SubItems.Items.ToArray()
      If child.MenuId <> MenuID.CustomExplorer Then od(child)
    Next
  End Sub

  ''' <summary>
  ''' An item of a browsed folder: a subfolder opens in the window (with its own content when the
  ''' subfolders are browsed too), a file with its program.
  ''' </summary>
  Private Function oe(ByVal path As String, ByVal recursive As Boolean) As ShellMenuItem
    Dim isFolder As Boolean = PathNative.PathIsDirectory(path)
    Dim item As New ShellMenuItem With {.MenuId = MenuID.CustomExplorer, .Text = IO.Path.GetFileName(path), .RegistryData = New ShortcutSettings(If(isFolder, Phase.Idle, Phase.Starting), path, "", "", Anchor.Bottom, Global.Shell.Phase.Pause)}
    If recursive AndAlso isFolder Then
      Dim content As ShellMenuItem() = LoadFolderItems(path, True)
      If content IsNot Nothing Then item.SubItems.AddRange(content)
    End If
    SetIcon(item, path)
    Return item
  End Function

  ''' <summary>
  ''' A bookmark of the GoTo list: its folder opens in the window; a category has its bookmarks
  ''' as submenu.
  ''' </summary>
  Private Function a(ByVal key As RegistryKey) As ShellMenuItem
    Dim target As String = RegistryHelper.GetValue(Of String)(key, "Path", "")
    Dim item As New ShellMenuItem With {.MenuId = MenuID.GoToFolder, .Text = RegistryHelper.GetValue(Of String)(key, "Text", ""), .Description = RegistryHelper.GetValue(Of String)(key, "Description", target), .RegistryData = New ShortcutSettings(Phase.Idle, target, "", "", Anchor.Bottom, Global.Shell.Phase.Pause)}
    For Each name As String In key.GetSubKeyNames()
      item.SubItems.Add(a(key.OpenSubKey(name)))
    Next
    SetIcon(item, target)
    Return item
  End Function
#End Region

#Region " Commands "
  ''' <summary>
  ''' Opens the file through the shell (verb Nothing for its default) and gives the handle of the
  ''' process started, IntPtr.Zero when none is.
  ''' </summary>
  Private Shared Function a(ByVal file As String, ByVal verb As String, ByVal arguments As String, ByVal directory As String, ByVal show As ProcessPriority) As IntPtr
    Dim info As New ProcessStartInfo(file, arguments) With {.Verb = verb, .WorkingDirectory = directory, .UseShellExecute = True}
    Select Case show
      Case ProcessPriority.SW_HIDE : info.WindowStyle = ProcessWindowStyle.Hidden
      Case ProcessPriority.SW_SHOWMINIMIZED : info.WindowStyle = ProcessWindowStyle.Minimized
      Case ProcessPriority.SW_SHOWMAXIMIZED : info.WindowStyle = ProcessWindowStyle.Maximized
    End Select
    Dim started As Process = Process.Start(info)
    Return If(started Is Nothing, IntPtr.Zero, started.Handle)
  End Function

  ''' <summary>
  ''' Runs a command line whose program is quoted at its start, in the folder, window style and
  ''' priority given.
  ''' </summary>
  Private Shared Sub StartCommand(ByVal commandLine As String, ByVal directory As String, ByVal style As Anchor, ByVal priority As Global.Shell.Phase)
    Dim programEnd As Integer = commandLine.IndexOf(""""c, 1)
    Dim process As IntPtr = a(commandLine.Substring(1, programEnd - 1), Nothing, commandLine.Substring(programEnd + 1).Trim(), directory, Global.Shell.ListViewHelper.ToNative(style))
    If priority <> Global.Shell.Phase.Pause Then FileNative.SetPriorityClass(process, Global.Shell.ListViewHelper.ToNative(priority))
  End Sub

  ''' <summary>
  ''' Gives each of the two selected items the other's name.
  ''' </summary>
  Private Sub SwapNames()
    Dim first As String = GetSelectedFile(0), second As String = GetSelectedFile(1)
    Dim temporary As String = first & "." & Guid.NewGuid().ToString("N")
    FileSystem.Rename(first, temporary)
    FileSystem.Rename(second, first)
    FileSystem.Rename(temporary, second)
  End Sub

  ''' <summary>
  ''' With Ctrl the folder becomes the first free drive letter; else the drive manager opens to
  ''' choose one.
  ''' </summary>
  Private Sub MapToDrive()
    If Not isCtrlDown Then
      MenuLabels.a(ApplicationName.SubstGUI, "")
      Return
    End If
    Dim used As Integer = KernelNative.GetLogicalDrives()
    For letter As Integer = 3 To 25
      If (used And (1 << letter)) = 0 Then
        KernelNative.DefineDosDevice(0, ChrW(65 + letter) & ":", selectedPath)
        Return
      End If
    Next
  End Sub

  ''' <summary>
  ''' Whether the path is a drive that subst made (its device is a folder, "\??\...").
  ''' </summary>
  Private Shared Function IsSubstDrive(ByVal path As String) As Boolean
    If path.Length <> 2 OrElse path(1) <> ":"c Then Return False
    Dim device As New Text.StringBuilder(260)
    Return KernelNative.QueryDosDevice(path, device, device.Capacity) > 0 AndAlso device.ToString().StartsWith("\??\")
  End Function

  ''' <summary>
  ''' The number of names (hard links) of the file.
  ''' </summary>
  Private Shared Function GetLinkCount(ByVal path As String) As Integer
    Dim info As FileInformation
    Dim handle As IntPtr = FileNative.CreateFile(path, FileAccessFlags.None, FileShareMode.Read Or FileShareMode.Write Or FileShareMode.Delete, IntPtr.Zero, CreationDisposition.OpenExisting, FileFlagsAttributes.None, IntPtr.Zero)
    FileNative.GetFileInformationByHandle(handle, info)
    FileNative.CloseHandle(handle)
    Return info.NumberOfLinks
  End Function
#End Region
End Class
