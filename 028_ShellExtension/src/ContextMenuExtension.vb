' Implements a Windows shell context-menu handler exposed as a COM class. Registration writes the
' braced class ID under the folder, folder-background and all-files shellex keys, plus the
' shortcut-file key when asked. A shared constructor fills a fixed table of menu item templates
' with labels, icons, selection flags and submenus, then reads display options from the handler's
' registry key. Per instance, Initialize records the folder and dropped files and sorts the
' selection into ShellFlags bits. QueryContextMenu then builds the root items, numbers them with
' command IDs counted from the shell's first ID, hides items that do not fit the selection, and
' inserts them into the shell's menu. GetCommandString answers text requests by ID, and the
' command routines act on the recorded selection and modifier-key state.
Imports MineLor.Interop.Enums
Imports MineLor.WellaLor
Imports BelvaNia
Imports Microsoft.Win32
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes

#Region " Component "
''' <summary>Shell context menu</summary>
<ComClass(ContextMenuExtension.ClassIdText)>
Partial Public NotInheritable Class ContextMenuExtension
  Implements IExtendedSink, ISimpleCallback


#Region " ComRegister Function "
  ''' <summary>
  ''' Serves as the COM class GUID in the ComClass attribute and, in braced form, as the default
  ''' value written under each shellex key; IsServerRegistered compares against that braced form, so
  ''' both must describe the same GUID.
  ''' </summary>
  Public Const ClassIdText As String = "26121986-0000-0000-0000-000000000001"
  Public Const ClassIdBraced As String = "{" & ClassIdText & "}" ' DO NOT CHANGE ANY WORDS HERE
  ''' <summary>
  ''' Paths are relative to HKEY_CLASSES_ROOT: Folder covers folder items, Directory\Background the
  ''' empty area of a folder window, * every file type and lnkfile shortcut files; the last is
  ''' handled by its own pair of methods.
  ''' </summary>
  Private Const FolderKey As String = "Folder\shellex\ContextMenuHandlers\WellaLor"
  Private Const BackgroundKey As String = "Directory\Background\shellex\ContextMenuHandlers\WellaLor"
  Private Const AllFilesKey As String = "*\shellex\ContextMenuHandlers\WellaLor"
  Private Const LinkFileKey As String = "lnkfile\shellex\ContextMenuHandlers\WellaLor"

  ''' <summary>
  ''' Fills processIds with running process IDs; size and bytesReturned are in bytes, so the number
  ''' of IDs written is bytesReturned \ 4.
  ''' </summary>
  Private Declare Function EnumProcesses Lib "psapi.dll" (ByVal processIds As Integer(), ByVal size As Integer, ByRef bytesReturned As Integer) As Boolean

  ''' <summary>Register . Run as admin</summary>
  <ComRegisterFunction()>
  Private Shared Sub RegisterFunction(ByVal t As Type)
    ' The type argument is ignored; COM registration and unregistration both reduce to
    ' SetServerRegistration, so they behave exactly like calling it directly.
    SetServerRegistration(True)
  End Sub
  ''' <summary>UnRegister . Run as admin</summary>
  <ComUnregisterFunction()>
  Private Shared Sub UnregisterFunction(ByVal t As Type)
    SetServerRegistration(False)
  End Sub
  ''' <summary>[ Get ] Check if component is registered</summary>
  Public Shared Function IsServerRegistered() As Boolean
    Dim root As RegistryKey = Registry.ClassesRoot
    ' Counts as registered only when all three default values equal the braced ID; the empty
    ' default passed in can never match, so a missing key reads as unregistered. The shortcut-file
    ' key is not part of this check.
    If RegistryHelper.GetSubKeyValue(root, FolderKey, "", "") <> ClassIdBraced _
    OrElse RegistryHelper.GetSubKeyValue(root, BackgroundKey, "", "") <> ClassIdBraced _
    OrElse RegistryHelper.GetSubKeyValue(root, AllFilesKey, "", "") <> ClassIdBraced _
    Then Return False
    Return True
  End Function
  ''' <summary>[ Let ] Register/UnRegister Component . Run as admin</summary>
  Public Shared Sub SetServerRegistration(ByVal register As Boolean)
    ' Registering writes three keys and leaves the shortcut-file key alone, while unregistering
    ' removes all four, so SetLinkRegistration's entry is cleared too.
    If register Then
      Dim root As RegistryKey = Registry.ClassesRoot
      RegistryHelper.SetSubKeyValue(root, FolderKey, "", ClassIdBraced)
      RegistryHelper.SetSubKeyValue(root, BackgroundKey, "", ClassIdBraced)
      RegistryHelper.SetSubKeyValue(root, AllFilesKey, "", ClassIdBraced)
      root = Nothing
    Else
      Dim root As RegistryKey = Registry.ClassesRoot
      ' Passing False makes DeleteSubKey skip an absent key instead of throwing, so unregistering
      ' twice, or when only some keys exist, runs through.
      root.DeleteSubKey(FolderKey, False)
      root.DeleteSubKey(BackgroundKey, False)
      root.DeleteSubKey(AllFilesKey, False)
      root.DeleteSubKey(LinkFileKey, False)
      root = Nothing
    End If
  End Sub

  ''' <summary>[ Get ] Check if the handler is registered for shortcut files</summary>
  Public Shared Function IsLinkRegistered() As Boolean
    Return RegistryHelper.GetSubKeyValue(Registry.ClassesRoot, LinkFileKey, "", "") = ClassIdBraced
  End Function
  ''' <summary>[ Let ] Register/UnRegister the handler for shortcut files</summary>
  Public Shared Sub SetLinkRegistration(ByVal register As Boolean)
    If register Then
      RegistryHelper.SetSubKeyValue(Registry.ClassesRoot, LinkFileKey, "", ClassIdBraced)
    Else
      Registry.ClassesRoot.DeleteSubKey(LinkFileKey, False)
    End If
  End Sub
#End Region


End Class
#End Region

#Region " Member "
Partial Public NotInheritable Class ContextMenuExtension

#Region " Declaration "
  ''' <summary>
  ''' Filled once by the shared constructor; Initialize compares the browsed folder's PIDL with it
  ''' to detect the Desktop background.
  ''' </summary>
  Private Shared ReadOnly desktopPidl As IntPtr ' Desktop folder
  ''' <summary>
  ''' True only when AppPaths.Version equals LogLevel.Error and the OS version is 6.2 or later;
  ''' LoadConfig uses it to keep icons enabled when owner draw is off.
  ''' </summary>
  Private Shared ReadOnly isWin8OrLater As Boolean = (AppPaths.Version = LogLevel.Error AndAlso Environment.OSVersion.Version >= New Version(6, 2))
  Private Shared labelTable As ConfigNode
  ''' <summary>
  ''' Starts at the same string LoadMenuState compares against; the instance constructor reloads
  ''' labels whenever this differs, ignoring case, from Locale.a().
  ''' </summary>
  Private Shared loadedCulture As String = "Việt Nam"
  ''' <summary>Original Values of MenuItems</summary>
  Private Shared ReadOnly defaultItems(40) As ShellMenuItem
  ''' <summary>
  ''' Shared by all instances; each QueryContextMenu destroys the previous list before wrapping the
  ''' new menu handle.
  ''' </summary>
  Private Shared rootMenu As MenuItemList
  ''' <summary>
  ''' Cached root list reused across menus; setting it to Nothing makes the next QueryContextMenu
  ''' rebuild it through BuildRootItems.
  ''' </summary>
  Private Shared rootItems() As ShellMenuItem
  Private Shared ownerDraw As Boolean ' Read value in CONFIG
  Private Shared showDescription As Boolean
  Private Shared showIcon As Boolean
  Private Shared advancedCustomization As Boolean

  ''' <summary>
  ''' Drop handle taken from the data object in Initialize; stays zero when no data object is
  ''' supplied, which Initialize treats as a background click.
  ''' </summary>
  Private dropHandle As IntPtr
  Private folderPidl As IntPtr
  Private ownerWindow As IntPtr
  Private selectedCount As Integer
  ''' <summary>
  ''' Command IDs handed out run from firstCommandId + 1 up to lastCommandId; the shell later
  ''' reports choices as offsets from firstCommandId.
  ''' </summary>
  Private firstCommandId As Integer
  Private lastCommandId As Integer
  ''' <summary>
  ''' Set by Initialize to one or two ShellFlags bits describing the selection; UpdateVisibility and
  ''' the path helpers branch on it.
  ''' </summary>
  Private selectionKind As ShellFlags
  Private selectedPath As String
  ''' <summary>
  ''' Command routines choose variants from these modifier states, for example Ctrl+digit in
  ''' CopyPath.
  ''' </summary>
  Private isShiftDown As Boolean
  Private isCtrlDown As Boolean
  ''' <summary>
  ''' Shared and starting at -1 so the first menu handle never matches; QueryContextMenu uses it to
  ''' refuse filling the same menu twice.
  ''' </summary>
  Private Shared lastMenuHandle As IntPtr = New IntPtr(-1)
  Private commandIndex As Integer
#End Region

#Region " Constructor and Init "
  Shared Sub New()
    ' Needed before any Initialize call, because desktop detection compares against this PIDL.
    ShellNative.SHGetSpecialFolderLocation(IntPtr.Zero, CSIDL.CSIDL_DESKTOP, desktopPidl)

    ' Default menu values
    For id As MenuID = MenuID.GoUp To MenuID.GoToFolder
      defaultItems(id) = New ShellMenuItem With {.MenuId = id}
    Next

    ' Labels and submenus are built before LoadConfig reads the display options, so option values
    ' never affect template contents.
    BuildItems()
    LoadConfig() ' load config
  End Sub

  ''' <summary>Asks the menus to be rebuilt on next load</summary>
  Friend Shared Sub MarkCacheForUpdate()
    ' Only a flag whose presence counts: the instance constructor checks that the value exists,
    ' deletes it and reloads the configuration.
    HandlerKeys.ContextMenuHandlerKey.SetValue("UpdateCache", "")
  End Sub

  ''' <summary>Default root items</summary>
  Friend Shared Function GetDefaultItems() As ShellMenuItem()
    ' Root list defaults to clones of the templates at slots 0, 36 and 39, the slots given a
    ' RootPosition in BuildItems if MenuID numbers them that way; BuildRootItems works on this
    ' array.
    Dim items(2) As ShellMenuItem
    items(0) = defaultItems(0).Clone(True)
    items(1) = defaultItems(36).Clone(True)
    items(2) = defaultItems(39).Clone(True)
    Return items
  End Function

  ''' <summary>Get Enabled Item</summary>
  Friend Shared Function GetItem(ByVal id As MenuID) As ShellMenuItem
    ' Hands out a Clone(False) of the template rather than the template object itself.
    Return defaultItems(id).Clone(False)
  End Function

  ''' <summary>
  ''' Each SetupItem call fills one template; container items then receive existing templates as
  ''' subitems, either by id range through GetItemRange or by fixed slot numbers.
  ''' </summary>
  Private Shared Sub BuildItems()
    ' Shown for Read selections, but DefaultFlags = Temporary hides it where the selection
    ' includes Temporary. On the Desktop background (Read Or Temporary) the item is hidden; on
    ' another folder's background (Read alone) it is shown.
    Dim item As ShellMenuItem = SetupItem(MenuID.GoUp, ShellFlags.Read, "Lên trên", "Go up to the parent folder", Resources.MenuIcons.GoToIcon())
    item.RootPosition = Level.Low
    item.DefaultFlags = ShellFlags.Temporary
    item = Nothing

    ' Per Initialize, the flags mean: Read for a folder background, Temporary added on the
    ' Desktop, Write for a drive root, Execute for a folder, SystemFile for an executable, Hidden
    ' for another file and Archive for several items.
    SetupItem(MenuID.CopyPath, ShellFlags.Everything, "Copy đường dẫn", "Copy file/folder paths to Clipboard . 7 key combinations", Resources.MenuIcons.CopyPathIcon())
    SetupItem(MenuID.CommandPrompt, ShellFlags.Read Or ShellFlags.Write Or ShellFlags.Execute Or ShellFlags.SystemFile Or ShellFlags.Temporary, "Mở Command Prompt", "Open Command Prompt window here , and enter file name if you select an executable file", Resources.MenuIcons.CommandPromptIcon())
    SetupItem(MenuID.SwapName, ShellFlags.Archive, "Đảo tên", "Swap two file/folder names", Resources.MenuIcons.SwapNameIcon())
    SetupItem(MenuID.RunAsConstrainedUser, ShellFlags.SystemFile, "Chạy với quyền hạn chế", "Run as constrained User", Resources.MenuIcons.RunAsConstrainedUserIcon())
    SetupItem(MenuID.SelectItems, ShellFlags.Read Or ShellFlags.Archive, "Chọn ...", "Select items in this Explorer window using Wildcard or Regular Expression", Resources.MenuIcons.SelectItemsIcon())
    SetupItem(MenuID.MapToDrive, ShellFlags.Read Or ShellFlags.Execute, "Tạo ổ đĩa ảo", "Associates this folder with a drive letter. CTRL: Auto choose first unused drive letter.", Resources.MenuIcons.MapToDriveIcon())
    SetupItem(MenuID.UnmapDrive, ShellFlags.Write, "Bỏ ổ đĩa ảo đã tạo", "Deletes this substituted (virtual) drive.", Resources.MenuIcons.UnmapDriveIcon())
    SetupItem(MenuID.Checksum, ShellFlags.Hidden Or ShellFlags.SystemFile, "Tính Checksum", "Calculate unique checksum of file . Hold Ctrl to auto calculate", MenuLabels.a(ApplicationName.Checksum))
    SetupItem(MenuID.AddToSendTo, ShellFlags.Read Or ShellFlags.Write Or ShellFlags.Execute Or ShellFlags.SystemFile Or ShellFlags.Temporary, "Tạo shortcut ở Send-To", "Create a shortcut in SendTo menu for this folder/program", String.Empty)
    SetupItem(MenuID.CreateSpecialFolder, ShellFlags.Read Or ShellFlags.Write Or ShellFlags.Execute Or ShellFlags.SystemFile Or ShellFlags.Temporary, "Tạo thư mục đặc biệt", "Create a special folder with this folder/program", MenuLabels.a(ApplicationName.SpecialFolderCreator))
    SetupItem(MenuID.CascadeOnStartMenu, ShellFlags.Standard, "Tạo thư mục ở StartMenu", "Cascade this folder on StartMenu", Resources.MenuIcons.CascadeOnStartMenuIcon())
    SetupItem(MenuID.ExploreRoot, ShellFlags.Standard, "Mở như là thư mục gốc", "Explore this folder as root in new window", String.Empty)
    SetupItem(MenuID.HardLinkCount, ShellFlags.Hidden Or ShellFlags.SystemFile, "Số Link đến tập tin này", "Number of HardLink to this file on current NTFS volume", String.Empty)
    SetupItem(MenuID.CreateHardLink, ShellFlags.Standard, "Tạo HardLink", "Create HardLinks here using source copied in Clipboard . 3 key combinations", String.Empty)
    SetupItem(MenuID.CreateJunction, ShellFlags.Standard, "Tạo Junction", "Create Junction here using source copied in Clipboard", String.Empty)
    SetupItem(MenuID.JunctionTarget, ShellFlags.Execute, "Tìm nguồn của Junction", "Go to target folder which this Junction points to", Resources.MenuIcons.GoToIcon())
    SetupItem(MenuID.DeleteJunction, ShellFlags.Execute, "Xóa Junction", "Remove this Juntion safely , DO NOT delete it using Delete command", String.Empty)
    ' GetItemRange treats the ids from HardLinkCount to DeleteJunction as consecutive MenuID
    ' values, so new ids placed between them join this submenu.
    DirectCast(SetupItem(MenuID.NTFSLink, ShellFlags.Read Or ShellFlags.Write Or ShellFlags.Execute Or ShellFlags.Hidden Or ShellFlags.SystemFile Or ShellFlags.Temporary, "NTFS Link", "Manipulate NTFS Link", Resources.MenuIcons.NtfsLinkIcon()), IMenuItem).SubItems.AddRange(GetItemRange(MenuID.HardLinkCount, MenuID.DeleteJunction))

    ' Range given as plain numbers: ids 1 through 12, followed by the NTFS Link container.
    DirectCast(SetupItem(MenuID.Misc, ShellFlags.Everything, "Lung tung", "Miscellaneous", Resources.MenuIcons.MiscIcon()), IMenuItem).SubItems.AddRange(GetItemRange(1, 12, MenuID.NTFSLink))

    SetupItem(MenuID.DeleteOnReboot, ShellFlags.Read Or ShellFlags.Execute Or ShellFlags.Hidden Or ShellFlags.SystemFile Or ShellFlags.Archive, "Xóa lúc khởi động lại", "Delete selected files/folders on next Reboot , or modify delay operation", MenuLabels.a(ApplicationName.DeleteOnReboot))
    SetupItem(MenuID.FileRenamer, ShellFlags.Everything, "Đổi tên tập tin", "Rename Files/Folders. Ctrl: rename all files in subfolders . Shift: add to current List of FileRenamer", MenuLabels.a(ApplicationName.FileRenamer))

    SetupItem(MenuID.FileSplitter, ShellFlags.Everything, "Chia nhỏ tập tin", "", MenuLabels.a(ApplicationName.FileSplitter))
    SetupItem(MenuID.FilesJoiner, ShellFlags.Everything, "Ghép các tập tin", "Shift: add to current List in FileSplitter", MenuLabels.a(ApplicationName.FileSplitter))

    SetupItem(MenuID.FileEncryptor, ShellFlags.Everything, "Mã hóa tập tin", "", MenuLabels.a(ApplicationName.FileEncryptor))
    SetupItem(MenuID.FileDecryptor, ShellFlags.Everything, "Giải mã tập tin", "", MenuLabels.a(ApplicationName.FileEncryptor))
    SetupItem(MenuID.ExeLocker, ShellFlags.Everything, "Khóa tập tin EXE", "", MenuLabels.a(ApplicationName.FileEncryptor))

    SetupItem(MenuID.RunEx, ShellFlags.Hidden Or ShellFlags.SystemFile, "Chạy ( mở rộng )", "Run this file with extended functions . 3 key combinations", MenuLabels.a(ApplicationName.RunEx))
    SetupItem(MenuID.SecureDelete, ShellFlags.Everything, "Xóa an toàn", "", MenuLabels.a(ApplicationName.SecureDelete))

    SetupItem(MenuID.TimeAttributes, ShellFlags.Everything, "Đổi thời gian tạo và thuộc tính", "Change Time/Attributes. Ctrl: include all subfolders", MenuLabels.a(ApplicationName.TimeAttributes))

    ' Range covers the ids from DeleteOnReboot to TimeAttributes in enum order, taking in every
    ' utility set up just above.
    DirectCast(SetupItem(MenuID.Utilities, ShellFlags.Execute Or ShellFlags.Hidden Or ShellFlags.SystemFile Or ShellFlags.Archive, "Tiện ích", "WellaLor Utilities", Resources.MenuIcons.UtilitiesIcon()), IMenuItem).SubItems.AddRange(GetItemRange(MenuID.DeleteOnReboot, MenuID.TimeAttributes))

    SetupItem(MenuID.ClearSystemCache, ShellFlags.Read, "Xóa System cache", "Clear System cache . Ctrl : preview before clearing", Resources.MenuIcons.MemoryIcon())
    SetupItem(MenuID.TrimWorkingSet, ShellFlags.Read, "Xóa Working Set của các chương trình", "Trim the processes's WorkingSet to zero to free memory used by idle programs . Ctrl : non-system processes only", Resources.MenuIcons.MemoryIcon())
    SetupItem(MenuID.ClearClipboard, ShellFlags.Read, "Xóa Clipboard", "Clear clipboard content", Resources.MenuIcons.MemoryIcon())
    ' Ids 31 and 32 by number, then ClearClipboard.
    DirectCast(SetupItem(MenuID.FastUtilities, ShellFlags.Read, "Tiện ích nhanh", "Fast Utilities", Resources.MenuIcons.UtilitiesIcon()), IMenuItem).SubItems.AddRange(GetItemRange(31, 32, MenuID.ClearClipboard))

    SetupItem(MenuID.UpdateCache, ShellFlags.Read, "Làm tươi Cache", "Update Context Menu Cache", Resources.MenuIcons.SettingsIcon())

    Dim mainItem As ShellMenuItem = SetupItem(MenuID.Main, ShellFlags.Everything, "WellaLor", "WellaLor Context Menu", Resources.MenuIcons.WellaLorIcon())
    mainItem.RootPosition = Level.Medium
    ' Fixed slot numbers 19, 30, 34 and 35 become the main item's submenu, so renumbering MenuID
    ' changes its contents.
    DirectCast(mainItem, IMenuItem).SubItems.AddRange(New ShellMenuItem() {defaultItems(19), defaultItems(30), defaultItems(34), defaultItems(35)})
    mainItem = Nothing

    SetupItem(MenuID.GoToAddFolder, ShellFlags.Standard, "Thêm thư mục", "Add this folder to menu", Resources.MenuIcons.AddIcon())
    SetupItem(MenuID.GoToManageFolderList, ShellFlags.Read, "Thay đổi các thư mục", "Manage this list", Resources.MenuIcons.SettingsIcon())
    Dim goToItem As ShellMenuItem = SetupItem(MenuID.[GoTo], ShellFlags.Standard, "Mở thư mục", "Go to bookmarked folders", Resources.MenuIcons.GoToIcon())
    goToItem.RootPosition = Level.High
    ' Slots 37 and 38 become the children of the bookmarked-folder item.
    DirectCast(goToItem, IMenuItem).SubItems.AddRange(New ShellMenuItem() {defaultItems(37), defaultItems(38)})
    goToItem = Nothing
  End Sub
  ''' <summary>
  ''' Fills flags, label, description and icon path of the template for id and returns that template
  ''' so a caller can attach subitems; the overload below takes a bitmap instead of a path.
  ''' </summary>
  Private Shared Function SetupItem(ByVal id As MenuID, ByVal flags As ShellFlags, ByVal text As String, ByVal description As String, ByVal iconPath As String) As ShellMenuItem
    Dim item As ShellMenuItem = defaultItems(id)
    item.DisplayFlags = flags
    item.Text = text
    item.Description = description
    item.IconPath = iconPath
    item = Nothing
    Return defaultItems(id)
  End Function
  Private Shared Function SetupItem(ByVal id As MenuID, ByVal flags As ShellFlags, ByVal text As String, ByVal description As String, ByVal icon As Drawing.Bitmap) As ShellMenuItem
    Dim item As ShellMenuItem = defaultItems(id)
    item.DisplayFlags = flags
    item.Text = text
    item.Description = description
    item.Icon = icon
    item = Nothing
    Return defaultItems(id)
  End Function
  ''' <summary>
  ''' Array upper bound is last - first + extra.Length, giving one slot per id. For (1, 12,
  ''' NTFSLink) that is 13 slots: the first loop fills 0 to 11 with ids 1 to 12 and leaves i at 12,
  ''' where the extra id goes.
  ''' </summary>
  Private Shared Function GetItemRange(ByVal first As MenuID, ByVal last As MenuID, ByVal ParamArray extra() As MenuID) As ShellMenuItem()
    Dim items(last - first + extra.Length) As ShellMenuItem
    Dim i As Integer
    ' The second loop depends on VB leaving the For counter one past its upper bound after the
    ' loop ends.
    For i = 0 To last - first
      items(i) = defaultItems(i + first)
    Next
    For Each id As MenuID In extra
      items(i) = defaultItems(id)
      i += 1
    Next
    Return items
  End Function

  ''' <summary>
  ''' Stores the current culture first, so the instance constructor does not call this again until
  ''' Locale.a() changes; changed reports whether labels were replaced.
  ''' </summary>
  Friend Shared Sub LoadMenuState(ByRef changed As Boolean)
    loadedCulture = Locale.a()
    If loadedCulture = Locale.BuiltInLanguage Then
      ' With the built-in language, templates are rebuilt only when the culture string matches the
      ' initial value of loadedCulture, ignoring case; otherwise the labels stay as they are.
      If String.Compare(Locale.a(), "Việt Nam", StringComparison.CurrentCultureIgnoreCase) = 0 Then
        BuildItems()
        changed = True
      Else
        changed = False
      End If
    Else
      labelTable = New ConfigNode With {.Name = "ShellExtension.ContextMenu"}
      If labelTable Is Nothing Then
        changed = False
      Else
        Dim key As String
        ' A template's Text is replaced only when the table has a setting named after its MenuId,
        ' such as "CopyPath"; others keep their current label.
        For Each item As ShellMenuItem In defaultItems
          key = item.MenuId.ToString
          If labelTable.HasSetting(key) Then item.Text = CStr(labelTable.GetValue(key))
        Next
        changed = True
      End If
    End If
  End Sub

  ''' <summary>Reload new config</summary>
  Private Shared Sub ReloadConfig()
    ' Options are read again before the cache is dropped, so the next rebuild uses the new flags.
    LoadConfig()
    ClearRootItems()
  End Sub
  ''' <summary>Read the menu options from the registry</summary>
  Private Shared Sub LoadConfig()
    ' Missing values fall back to True for owner draw, descriptions and icons, and to False for
    ' advanced customization.
    ownerDraw = RegistryHelper.GetValue(Of Boolean)(HandlerKeys.ContextMenuHandlerKey, "OwnerDraw", True)
    showDescription = RegistryHelper.GetValue(Of Boolean)(HandlerKeys.ContextMenuHandlerKey, "ShowDescription", True)
    showIcon = RegistryHelper.GetValue(Of Boolean)(HandlerKeys.ContextMenuHandlerKey, "ShowIcon", True)
    ' Icons are forced off when owner draw is off unless isWin8OrLater is set: ShowIcon True with
    ' OwnerDraw False on an older system leaves showIcon False.
    If showIcon And Not ownerDraw And Not isWin8OrLater Then showIcon = False
    advancedCustomization = RegistryHelper.GetValue(Of Boolean)(HandlerKeys.ContextMenuHandlerKey, "AdvancedCustomization", False)
  End Sub
  Private Shared Sub ClearRootItems()
    rootItems = Nothing
  End Sub

  Friend Shared Function GetItemText(ByVal id As MenuID) As String
    Return defaultItems(id).Text
  End Function
#End Region

#Region " Construct Folder Context Menu "
  Public Sub New()
    Dim changed As Boolean
    ' LoadMenuState runs only when the culture differs from the one last loaded, ignoring case.
    If String.Compare(loadedCulture, Locale.a(), StringComparison.CurrentCultureIgnoreCase) <> 0 Then LoadMenuState(changed)
    ' When labels were just reloaded, the UpdateCache value is not checked and stays in place for
    ' a later instance.
    If changed = False AndAlso RegistryHelper.ValueExists(HandlerKeys.ContextMenuHandlerKey.Name, "UpdateCache") Then
      changed = True
      HandlerKeys.ContextMenuHandlerKey.DeleteValue("UpdateCache", False)
    End If
    If changed Then ReloadConfig()
  End Sub

#Region " Implements IShellExtInit "

  ''' <summary>
  ''' Receives the folder PIDL and a data object pointer; returns 0 by falling off the end, which
  ''' COM reads as success.
  ''' </summary>
  Private Function Initialize(ByVal folder As IntPtr, ByVal dataObject As IntPtr, ByVal progId As IntPtr) As Integer Implements ISimpleCallback.InvokeCallback
    folderPidl = folder
    If Not dataObject = IntPtr.Zero Then
      Dim data As System.Runtime.InteropServices.ComTypes.IDataObject = DirectCast(Marshal.GetObjectForIUnknown(dataObject), System.Runtime.InteropServices.ComTypes.IDataObject)
      ' lindex -1 asks for all the content and ptd 0 for no target device; the HGLOBAL in the
      ' medium is kept as the drop handle.
      Dim format As New FORMATETC With {.cfFormat = 15, .ptd = 0, .dwAspect = DVASPECT.DVASPECT_CONTENT, .lindex = -1, .tymed = TYMED.TYMED_HGLOBAL} ' CF_HDROP
      Dim medium As New STGMEDIUM
      data.GetData(format, medium)
      dropHandle = medium.unionmember
    End If

    ' Number of selected files/folders
    selectedCount = ShellNative.DragQueryFile(dropHandle, -1, Nothing, 0)
    ' Classifies the selection. Zero or fewer items means the folder background (Read, plus
    ' Temporary on the Desktop or Write at a drive root), one item sets a single bit for its type,
    ' and two or more set Archive.
    Select Case selectedCount
      Case Is <= 0 ' Background of the current folder
        selectionKind = ShellFlags.Read
        ' A 260-character buffer filled with nulls receives the path, and TrimAtNull cuts it at
        ' the first null.
        Dim folderPath As String = New String(ChrW(0), 260)
        ShellNative.SHGetPathFromIDList(folderPidl, folderPath)
        selectedPath = App.Text.TextUtils.TrimAtNull(folderPath)
        If ShellNative.ILIsEqual(folderPidl, desktopPidl) Then
          ' current folder is Desktop
          selectionKind = selectionKind Or ShellFlags.Temporary
        ElseIf PathNative.PathIsRoot(selectedPath) Then ' current folder is Root
          selectionKind = selectionKind Or ShellFlags.Write
          ' Root paths lose their trailing backslash, "C:\" becoming "C:", so later code that
          ' appends "\name" yields "C:\name".
          selectedPath = selectedPath.TrimEnd("\"c)
        End If
      Case 1
        Dim fileName As String = New String(ChrW(0), 260)
        ShellNative.DragQueryFile(dropHandle, 0, fileName, fileName.Length)
        selectedPath = App.Text.TextUtils.TrimAtNull(fileName)
        If PathNative.PathIsDirectory(selectedPath) Then
          If PathNative.PathIsRoot(selectedPath) Then
            selectionKind = ShellFlags.Write
            selectedPath = selectedPath.TrimEnd("\"c)
          Else
            selectionKind = ShellFlags.Execute
          End If
        Else
          ' A three-character path ending in ":\" that PathIsDirectory rejected is still treated
          ' as a drive root: "E:\" becomes "E:" with Write.
          If selectedPath.Length = 3 AndAlso selectedPath.EndsWith(":\") Then
            selectionKind = ShellFlags.Write
            selectedPath = selectedPath.TrimEnd("\"c)
          ElseIf ShellNative.PathIsExe(selectedPath) Then
            selectionKind = ShellFlags.SystemFile
          Else
            selectionKind = ShellFlags.Hidden
          End If
        End If
      Case Is > 1 ' two or more items selected
        selectionKind = ShellFlags.Archive
    End Select

  End Function

#End Region

#Region " Implements IContextMenu3 "

  ''' <summary>
  ''' Flags are cut to their low word before testing; a default-only request or a repeat of the same
  ''' menu handle adds nothing and returns 0.
  ''' </summary>
  Private Function QueryContextMenu(ByVal menu As IntPtr, ByVal index As UInteger, ByVal firstId As UInteger, ByVal lastId As UInteger, ByVal flags As NativeDataRequest) As Integer Implements IDataObjectHandler.EnumerateData
    flags = flags And NativeDataRequest.LOWORD
    If (flags And NativeDataRequest.DEFAULTONLY) <> 0 OrElse lastMenuHandle = menu Then Return 0
    lastMenuHandle = menu
    firstCommandId = CInt(firstId)
    lastCommandId = firstCommandId
    Dim position As Integer
    ' The first menu builds the root list, and later menus reuse the cache, passing each cached
    ' item to ny again, as BuildRootItems does at its end.
    If rootItems Is Nothing Then
      ' load config for Menu
      Try
        BuildRootItems()
      Catch ex As Exception
        ErrorLog.a(Reflection.Assembly.GetExecutingAssembly, ex)
      End Try
    Else
      For Each item As ShellMenuItem In rootItems
        ny(item)
      Next
    End If

    ' The previous wrapper is destroyed before the new handle is wrapped, because rootMenu is
    ' shared by all instances.
    If rootMenu IsNot Nothing Then
      rootMenu.Destroy()
    End If
    rootMenu = New MenuItemList(menu)

    For Each item As ShellMenuItem In rootItems
      If item.IsVisible() Then
        ' Root entries are set not to use owner draw, whatever the configured option is.
        item.OwnerDraw = False

        ' Low items are inserted at the running count from the top, Medium items at the shell's
        ' index plus that count, and High items are appended. With index 5, a first visible Low
        ' item goes to 0 and a following Medium item to 6.
        Select Case item.RootPosition
          Case Level.Low
            rootMenu.Insert(item, position)
          Case Level.Medium
            rootMenu.Insert(item, CInt(index + position))
          Case Level.High
            rootMenu.Add(item)
        End Select
        ' Position counts every visible root item, whatever its level.
        position += 1
      End If
    Next
    Try
      ' A failure here is logged and the command count is still returned.
      rootMenu.Realize()
    Catch ex As Exception
      ErrorLog.a(Reflection.Assembly.GetExecutingAssembly, ex)
    End Try
    ' Count of IDs from firstId to lastCommandId inclusive: with firstId 100 and three IDs handed
    ' out (101 to 103), the result is 4.
    Return CInt(lastCommandId - firstId + 1)
  End Function

#Region " Member "

  ''' <summary>
  ''' Chooses the root list (custom from the RootMenu subkey or the defaults), drops entries as
  ''' marked below, inserts custom items, then passes every root item to ny.
  ''' </summary>
  Private Sub BuildRootItems()
    Dim selection As ItemSelection
    Dim items As ShellMenuItem()
    Dim key As RegistryKey
    If advancedCustomization Then
      ' Custom config
      items = Nothing
      key = HandlerKeys.ContextMenuHandlerKey.OpenSubKey("RootMenu")
      If key IsNot Nothing Then
        items = ShellMenuItem.LoadFromRegistry(key, True, False)
      End If
      ' An absent RootMenu key, or one that loads no items, falls back to the default root list.
      If items Is Nothing OrElse items.Length = 0 Then
        rootItems = GetDefaultItems()
      Else
        rootItems = items
      End If
    Else
      rootItems = GetDefaultItems()
    End If

    ' Remove disabled items
    selection = New ItemSelection(rootItems.Length)
    For i As Integer = 0 To rootItems.Length - 1
      If Not b(rootItems(i)) Then selection.a(i)
    Next
    If selection.a() > 0 Then
      rootItems = selection.a(Of ShellMenuItem)(rootItems)
    End If

    ' Add custom items
    If Not advancedCustomization Then
      Dim customItems() As ShellMenuItem = LoadCustomItems()
      If customItems IsNot Nothing AndAlso customItems.Length > 0 Then
        If RegistryHelper.GetSubKeyValue(HandlerKeys.ContextMenuHandlerKey, "CustomMenu", "ShowOnRoot", False) Then
          Dim list As New List(Of ShellMenuItem)(rootItems.Length + customItems.Length)
          list.AddRange(rootItems)
          Dim lowIndex, mediumIndex As Integer
          ' lowIndex ends as the number of Low items and mediumIndex as the number of Low plus
          ' Medium items, the insertion points after each group when the list is ordered Low,
          ' Medium, High.
          For Each item As ShellMenuItem In rootItems
            Select Case item.RootPosition
              Case Level.Low
                lowIndex += 1
                mediumIndex += 1
              Case Level.Medium
                mediumIndex += 1
            End Select
          Next
          ' With root [L, M, H], lowIndex 1 and mediumIndex 2: a custom Medium item goes to 2,
          ' giving [L, M, cM, H]; a later custom Low item goes to 1, and mediumIndex then moves to
          ' 4.
          For Each item As ShellMenuItem In customItems
            Select Case item.RootPosition
              Case Level.Low
                list.Insert(lowIndex, item)
                lowIndex += 1
                mediumIndex += 1
              Case Level.Medium
                list.Insert(mediumIndex, item)
                mediumIndex += 1
              Case Level.High
                list.Add(item)
            End Select
          Next
          rootItems = list.ToArray
          list.Clear()
        Else
          ' Without ShowOnRoot, custom items join the submenu of the first Main item; if the root
          ' list has no Main item, they are not added.
          For Each item As ShellMenuItem In rootItems
            If item.MenuId = MenuID.Main Then
              DirectCast(item, IMenuItem).SubItems.AddRange(customItems)
              Exit For
            End If
          Next
        End If
      End If
    End If

    For Each item As ShellMenuItem In rootItems
      ny(item)
    Next
  End Sub
  ''' <summary>
  ''' Assigns an ID when needed, copies the icon and owner-draw options, then recurses depth-first,
  ''' so a parent's ID precedes its children's and IDs follow menu order.
  ''' </summary>
  Private Sub PrepareItem(ByVal item As ShellMenuItem)
    If NeedsCommandId(item) Then
      item.CommandId = NextCommandId()
    End If
    item.ShowIcon = showIcon
    item.OwnerDraw = ownerDraw

    Dim children As MenuItemList
    If item.SubItems.Items.Count > 0 Then
      children = DirectCast(item.SubItems, MenuItemList)
      For Each child As ShellMenuItem In children
        PrepareItem(child)
      Next
      children.IsCustomEnabled = showIcon

      ' With owner draw and descriptions on, every submenu except CustomExplorer's gets its custom
      ' item, numbered after all of that submenu's children.
      If ownerDraw And showDescription And Not item.MenuId = MenuID.CustomExplorer Then
        children.SetCustomEnabled(True)
        children.GetCustomItem().CommandId = NextCommandId()
      End If
    End If
    UpdateVisibility(item)
  End Sub

  ''' <summary>Check if the valid folder/file is selected for a menuitem</summary>
  Private Sub UpdateVisibility(ByVal item As ShellMenuItem)
    ' Visible when the item's DisplayFlags share a bit with the selection and its DefaultFlags
    ' share none. A two-item selection (Archive) meets SwapName's Archive flag, and the check
    ' below then requires exactly two items.
    item.SetVisible((item.DisplayFlags And selectionKind) > 0 And (item.DefaultFlags And selectionKind) = 0)

    If item.IsVisible() Then
      Select Case item.MenuId
        Case MenuID.SwapName
          item.SetVisible(selectedCount = 2)
        Case MenuID.JunctionTarget, MenuID.DeleteJunction
          ' Junction entries also require the reparse-point attribute on the selected path;
          ' UnmapDrive requires IsSubstDrive to return True.
          item.SetVisible((FileNative.GetFileAttributes(selectedPath) And FileAttributes.ReparsePoint) <> 0)
        Case MenuID.UnmapDrive
          item.SetVisible(IsSubstDrive(selectedPath))
      End Select
    End If
  End Sub

  ''' <summary>
  ''' Pre-increments, so the first ID handed out is firstCommandId + 1.
  ''' </summary>
  Private Function NextCommandId() As Integer
    lastCommandId += 1
    Return lastCommandId
  End Function

  ''' <summary>
  ''' Hidden items get no ID (the default False); visible non-separators always get one, separators
  ''' only when owner draw is on.
  ''' </summary>
  Private Shared Function NeedsCommandId(ByVal item As ShellMenuItem) As Boolean
    If item.IsVisible() Then
      Return Not item.IsSeparator() OrElse ownerDraw
    End If
  End Function

  ''' <summary>
  ''' Sets the icon path only when icons are enabled, leaving items untouched otherwise.
  ''' </summary>
  Private Shared Sub SetIcon(ByVal item As ShellMenuItem, ByVal iconPath As String)
    If showIcon Then
      item.IconPath = iconPath
      item.ShowIcon = showIcon
    End If
  End Sub

  ''' <summary>
  ''' Returns Nothing when the CustomMenu key is missing or has no subkeys; otherwise each loaded
  ''' item is passed to od before returning.
  ''' </summary>
  Private Function LoadCustomItems() As ShellMenuItem()
    Dim key As RegistryKey = HandlerKeys.ContextMenuHandlerKey.OpenSubKey("CustomMenu")
    If key Is Nothing OrElse key.SubKeyCount = 0 Then Return Nothing
    Dim items As ShellMenuItem() = ShellMenuItem.LoadFromRegistry(key, True, False)
    For Each item As ShellMenuItem In items
      od(item)
    Next
    Return items
  End Function

  ''' <summary>
  ''' Subfolders come before files; subfolders carry the recursive flag and files always pass False.
  ''' Two folders and three files give five items, folders at 0 and 1. An empty or nonexistent
  ''' folder gives Nothing.
  ''' </summary>
  Private Function LoadFolderItems(ByVal folder As String, ByVal recursive As Boolean) As ShellMenuItem()
    If PathNative.PathIsDirectory(folder) Then
      Dim files As String()
      Dim folders As String() = Directory.GetDirectories(folder)
      files = Directory.GetFiles(folder)
      Dim count As Integer = folders.Length + files.Length
      If count > 0 Then
        Dim index As Integer
        Dim items(count - 1) As ShellMenuItem
        index = 0
        For Each subFolder As String In folders
          items(index) = oe(subFolder, recursive)
          index += 1
        Next
        For Each file As String In files
          items(index) = oe(file, False)
          index += 1
        Next
        Return items
      End If
    End If
    Return Nothing
  End Function
#End Region

#Region " Cascade Custom Shellex "
  ''' <summary>Cascade the bookmarked folders under this item</summary>
  Private Sub FillGoToMenu(ByVal menu As MenuItemList)
    ' Entries come from the subkey named after MenuID.GoTo, the one AddGoToFolder writes; nothing
    ' is added when it does not exist.
    Dim key As RegistryKey = HandlerKeys.ContextMenuHandlerKey.OpenSubKey(MenuID.[GoTo].ToString)

    If key Is Nothing Then
      Exit Sub
    End If

    ' A separator is placed only when the menu already shows visible items, keeping bookmarks
    ' apart from them.
    If menu.VisibleCount() > 0 Then
      Dim separator As New ShellMenuItem
      separator.SetSeparator(True)
      menu.Add(separator)
    End If

    For Each name As String In key.GetSubKeyNames
      menu.Add(a(key.OpenSubKey(name)))
    Next
  End Sub
#End Region

#Region " Implements IContextMenu "

  ''' <summary>
  ''' The shell passes an offset, so the item is found at commandId + firstCommandId. Only help-text
  ''' requests get the description; verb requests receive an empty string. Returns 0 by falling off
  ''' the end.
  ''' </summary>
  Private Function GetCommandString(ByVal commandId As Integer, ByVal flags As NativeFormatSpec, ByRef reserved As Integer, ByVal buffer As IntPtr, ByVal bufferSize As Integer) As Integer Implements IDataObjectHandler.ProcessDataRequest
    If (flags And NativeFormatSpec.HELPTEXTA Or NativeFormatSpec.HELPTEXTA Or NativeFormatSpec.VERBA Or NativeFormatSpec.VERBW) = 0 Then Exit Function
    Dim item As ShellMenuItem = DirectCast(rootMenu.FindItem(commandId + firstCommandId), ShellMenuItem)
    Dim text As String = String.Empty ' Default set to Empty

    If flags = NativeFormatSpec.HELPTEXTA OrElse flags = NativeFormatSpec.HELPTEXTW Then
      text = item.Description ' Help (description) text
    End If
    ' bufferSize counts characters with the closing null: bytes for an ANSI request, UTF-16 units
    ' for a Unicode one. A longer text is cut to fit.
    Dim charSize As Integer = If(flags = NativeFormatSpec.HELPTEXTA OrElse flags = NativeFormatSpec.VERBA, 1, 2)
    Dim bytes As Byte() = If(charSize = 1, System.Text.Encoding.Default, System.Text.Encoding.Unicode).GetBytes(text)
    ' Unicode request, bufferSize 10, a 20-character text: 40 bytes are cut to 18 (9 characters),
    ' and two zero bytes at offset 18 fill the tenth unit. ANSI, bufferSize 10, 4 characters: 4
    ' bytes are copied and one zero byte follows.
    Dim count As Integer = Math.Min(bytes.Length, (bufferSize - 1) * charSize)
    Marshal.Copy(bytes, 0, buffer, count)
    Marshal.Copy(New Byte(charSize - 1) {}, 0, buffer + count, charSize)
  End Function

  ''' <summary>
  ''' Forwards the message and both parameters to a, with IntPtr.Zero as the fourth argument.
  ''' </summary>
  Private Function HandleMenuMsg(ByVal message As NativeEventSource, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer Implements IAdvancedSink.NotifyEvent
    Return a(message, wParam, lParam, IntPtr.Zero)
  End Function

#End Region

#End Region

#End Region

#Region " Commands "

  ''' <summary>
  ''' Reads the path at the given index from the drop handle into a 260-character buffer and cuts it
  ''' at the first null.
  ''' </summary>
  Private Function GetSelectedFile(ByVal index As Integer) As String
    Dim fileName As String = New String(ChrW(0), 260)
    ShellNative.DragQueryFile(dropHandle, index, fileName, fileName.Length)
    Return App.Text.TextUtils.TrimAtNull(fileName)
  End Function

  ''' <summary>
  ''' On a background selection, returns the one folder path, quoted unless it is a root. Otherwise
  ''' every dropped path is quoted and joined with spaces, "C:\a b.txt" and "C:\c.txt" giving
  ''' "\"C:\a b.txt\" \"C:\c.txt\"".
  ''' </summary>
  Private Function GetQuotedPaths() As String
    If (selectionKind And ShellFlags.Read) <> 0 Then
      If PathNative.PathIsRoot(selectedPath) Then
        Return selectedPath
      End If
      Return """" & selectedPath & """"
    End If
    Dim paths(selectedCount - 1) As String
    Dim fileName As String
    For i As Integer = 0 To selectedCount - 1
      fileName = New String(ChrW(0), 260)
      ShellNative.DragQueryFile(dropHandle, i, fileName, fileName.Length)
      paths(i) = """" & App.Text.TextUtils.TrimAtNull(fileName) & """"
    Next
    Return String.Join(" ", paths)
  End Function

  Private Function GetQuotedPath() As String
    ' Matches the whole selectionKind value: a drive root comes back bare, a folder or file
    ' quoted, and a plain background quoted unless it is a root. The Desktop background (Read Or
    ' Temporary), a root background (Read Or Write) and multiple items fall to Nothing.
    Select Case selectionKind
      Case ShellFlags.Write
        Return selectedPath
      Case ShellFlags.Execute, ShellFlags.Hidden, ShellFlags.SystemFile
        Return """" & selectedPath & """"
      Case ShellFlags.Read
        If PathNative.PathIsRoot(selectedPath) Then
          Return selectedPath
        End If
        Return """" & selectedPath & """"
      Case Else
        Return Nothing
    End Select
  End Function

  Private Sub BrowseTo(ByVal path As String)
    Dim browser As IntPtr
    ' Asks the owner window for its shell browser; when the reply is zero, nothing happens.
    browser = MessageNative.SendMessage(ownerWindow, NativeEventSource.CWM_GETISHELLBROWSER, IntPtr.Zero, IntPtr.Zero)
    If browser <> IntPtr.Zero Then
      Dim pidl As IntPtr
      Dim handler As IStreamAccessor = DirectCast(Marshal.GetObjectForIUnknown(browser), IStreamAccessor)
      pidl = ShellNative.ILCreateFromPath(path)
      ' The browser pointer is wrapped as IStreamAccessor and given a PIDL built from the path,
      ' with 0 as the second argument.
      handler.SetStreamPosition(pidl, 0UI)
    End If
  End Sub

  ''' <summary>
  ''' Builds the argument "/" plus the parameter name, optionally followed by a space and an
  ''' argument: UIParameter.CopyPath with "\"C:\x\"" gives "/CopyPath \"C:\x\"".
  ''' </summary>
  Private Shared Sub ShowOptions(ByVal parameter As UIParameter)
    MenuLabels.a(ApplicationName.ShellExtension, "/" & parameter.ToString)
  End Sub

  Private Shared Sub ShowOptions(ByVal parameter As UIParameter, ByVal argument As String)
    MenuLabels.a(ApplicationName.ShellExtension, "/" & parameter.ToString & " " & argument)
  End Sub

  ''' <summary>
  ''' A background or single-item selection yields one part of selectedPath; several items yield one
  ''' part per line, joined with CRLF.
  ''' </summary>
  Private Function GetPaths(ByVal part As PathPart) As String
    If (selectionKind And ShellFlags.Read) <> 0 OrElse selectedCount = 1 Then
      Return GetPathPart(selectedPath, part)
    End If
    Dim paths(selectedCount - 1) As String
    Dim fileName As String
    For i As Integer = 0 To selectedCount - 1
      fileName = New String(ChrW(0), 260)
      ShellNative.DragQueryFile(dropHandle, i, fileName, fileName.Length)
      paths(i) = GetPathPart(App.Text.TextUtils.TrimAtNull(fileName), part)
    Next
    Return String.Join(vbCrLf, paths)
  End Function

  ''' <summary>
  ''' Multiple items get prefix and suffix around each part and the given separator between them; a
  ''' single item or background returns the bare part without prefix or suffix.
  ''' </summary>
  Private Function GetPaths(ByRef part As PathPart, ByRef separator As String, ByRef prefix As String, ByRef suffix As String) As String
    If (selectionKind And ShellFlags.Read) <> 0 OrElse selectedCount = 1 Then
      Return GetPathPart(selectedPath, part)
    End If
    Dim paths(selectedCount - 1) As String
    Dim fileName As String
    For i As Integer = 0 To selectedCount - 1
      fileName = New String(ChrW(0), 260)
      ShellNative.DragQueryFile(dropHandle, i, fileName, fileName.Length)
      paths(i) = prefix & GetPathPart(App.Text.TextUtils.TrimAtNull(fileName), part) & suffix
    Next
    Return String.Join(separator, paths)
  End Function

  ''' <summary>
  ''' For "C:\dir\report.tar.gz": FileName gives "report.tar.gz", BaseName "report.tar" and
  ''' Extension "gz". A name with a leading dot such as ".profile" keeps its whole name as base and
  ''' has no extension. A path with no backslash past index 0 comes back unchanged, except for
  ''' Extension, which gives "".
  ''' </summary>
  Private Shared Function GetPathPart(ByRef path As String, ByRef part As PathPart) As String
    Select Case part
      Case PathPart.Full
        Return path
      Case PathPart.FileName
        Dim slash As Integer = path.LastIndexOf("\"c)
        If slash > 0 Then
          Return path.Substring(slash + 1)
        End If
        Return path
      Case PathPart.BaseName
        Dim nameSlash As Integer = path.LastIndexOf("\"c)
        If nameSlash > 0 Then
          Dim name As String = path.Substring(nameSlash + 1)
          Dim dot As Integer = name.LastIndexOf(".")
          If dot > 0 Then
            Return name.Substring(0, dot)
          End If
          Return name
        End If
        Return path
      Case PathPart.Extension
        Dim extensionSlash As Integer = path.LastIndexOf("\"c)
        If extensionSlash > 0 Then
          Dim fileName As String = path.Substring(extensionSlash + 1)
          Dim extensionDot As Integer = fileName.LastIndexOf(".")
          If extensionDot > 0 Then
            Return fileName.Substring(extensionDot + 1)
          End If
        End If
    End Select
    Return ""
  End Function

  ''' <summary>
  ''' No modifier copies full paths. Ctrl with 1, 2 or 3 held copies file names, extensions or base
  ''' names. Shift applies the Separator, Prefix and Subfix values from the CopyPath key, alone for
  ''' full paths or with Ctrl and a digit. Any other combination, or a missing key or value, opens
  ''' the options UI.
  ''' </summary>
  Private Sub CopyPath()
    Dim text As String = ""
    If Not (isCtrlDown Or isShiftDown) Then
      text = GetPaths(PathPart.Full)
    End If
    If isCtrlDown And Not isShiftDown Then
      If MessageNative.GetKeyState(Keys.D1) <> 0 Then
        text = GetPaths(PathPart.FileName)
      ElseIf MessageNative.GetKeyState(Keys.D2) <> 0 Then
        text = GetPaths(PathPart.Extension)
      ElseIf MessageNative.GetKeyState(Keys.D3) <> 0 Then
        text = GetPaths(PathPart.BaseName)
      Else
        ShowOptions(UIParameter.CopyPath, GetQuotedPaths())
        Return
      End If
    End If
    If isShiftDown Then
      Dim key As RegistryKey = HandlerKeys.ContextMenuHandlerKey.OpenSubKey("CopyPath")
      If key IsNot Nothing Then
        Dim prefix As String
        Dim separator As String = CStr(key.GetValue("Separator", Nothing))
        prefix = CStr(key.GetValue("Prefix", Nothing))
        Dim suffix As String = CStr(key.GetValue("Subfix", Nothing))
        If separator Is Nothing OrElse prefix Is Nothing OrElse suffix Is Nothing Then
          ShowOptions(UIParameter.CopyPath, GetQuotedPaths())
          Return
        End If
        If isCtrlDown Then
          If MessageNative.GetKeyState(Keys.D1) <> 0 Then
            text = GetPaths(PathPart.FileName, separator, prefix, suffix)
          ElseIf MessageNative.GetKeyState(Keys.D2) <> 0 Then
            text = GetPaths(PathPart.Extension, separator, prefix, suffix)
          ElseIf MessageNative.GetKeyState(Keys.D3) <> 0 Then
            text = GetPaths(PathPart.BaseName, separator, prefix, suffix)
          Else
            ShowOptions(UIParameter.CopyPath, GetQuotedPaths())
            Return
          End If
        Else
          text = GetPaths(PathPart.Full, separator, prefix, suffix)
        End If
      Else
        ShowOptions(UIParameter.CopyPath, GetQuotedPaths())
        Return
      End If
    End If
    ' Passing True asks the clipboard to keep the text after the process ends.
    Clipboard.SetDataObject(text, True)
  End Sub

  ''' <summary>
  ''' Shift runs the command stored for the file's name under RunEx, with Ctrl adding the stored
  ''' priority and window style. Ctrl alone starts the file directly, and no modifier hands the
  ''' quoted path to the RunEx tool.
  ''' </summary>
  Private Sub RunEx()
    If isShiftDown Then
      Dim command As String
      Dim key As RegistryKey = Locale.d().OpenSubKey("RunEx\" & selectedPath.Substring(selectedPath.LastIndexOf("\"c) + 1))
      If key Is Nothing Then
        Return
      End If
      command = RegistryHelper.GetValue(Of String)(key, "", "")
      If command.Length = 0 Then
        Return
      End If
      ' %1 becomes the unquoted path: "tool.exe /open %1" with "C:\a.txt" gives "tool.exe /open
      ' C:\a.txt".
      command = command.Replace("%1", selectedPath)
      If isCtrlDown Then
        Dim priority As Global.Shell.Phase = RegistryHelper.GetValue(Of Global.Shell.Phase)(key, "Priority", Global.Shell.Phase.Pause)
        ' A stored priority outside 0 to 5, such as 7, falls back to Pause; a missing WindowStyle
        ' defaults to Anchor.Bottom.
        If priority < 0 Or priority > 5 Then
          priority = Global.Shell.Phase.Pause
        End If
        Dim style As Anchor = RegistryHelper.GetValue(Of Anchor)(key, "WindowStyle", Anchor.Bottom)
        Global.c.ProcessLauncher.Command(command, style, priority)
      Else
        Global.c.ProcessLauncher.Command(command, Anchor.Bottom, Global.Shell.Phase.Pause)
      End If
    ElseIf isCtrlDown Then
      ShellHelper.StartProcess(selectedPath)
    Else
      MenuLabels.a(ApplicationName.RunEx, GetQuotedPath())
    End If
  End Sub

  Private Sub CreateHardLinks()
    ' Nothing happens unless the clipboard holds a file drop list.
    If Not Clipboard.ContainsFileDropList() Then
      Return
    End If
    ' Neither modifier opens the options UI; Ctrl hard-links files, Shift mirrors folders with
    ' hard-linked contents, and both do both.
    If Not isCtrlDown AndAlso Not isShiftDown Then
      ShowOptions(UIParameter.CreateHardLink, GetQuotedPath())
    Else
      Dim files As String() = ShellLauncher.ReadPath()
      If isCtrlDown Then
        LinkFiles(files)
      End If
      If isShiftDown Then
        Dim source, target As String
        For Each item As String In files
          source = item
          If PathNative.PathIsDirectory(source) Then
            ' Substring from the last backslash keeps the backslash, so "C:\src\pics" dropped into
            ' "D:\dest" targets "D:\dest\pics".
            target = selectedPath & source.Substring(source.LastIndexOf("\"c))
            LinkFolder(source, target)
          End If
        Next
      End If
    End If
  End Sub

  ''' <summary>
  ''' Creates one hard link per non-folder path, named after the source inside selectedPath, with a
  ''' zero security pointer.
  ''' </summary>
  Private Sub LinkFiles(ByVal files As String())
    Dim source, target As String
    Dim security As IntPtr
    For Each item As String In files
      source = item
      If Not PathNative.PathIsDirectory(source) Then
        target = selectedPath & source.Substring(source.LastIndexOf("\"c))
        FileNative.CreateHardLink(target, source, security)
      End If
    Next
  End Sub

  ''' <summary>
  ''' Recreates the folder tree under target, hard-linking every file and recursing into each
  ''' subfolder with a matching target path.
  ''' </summary>
  Private Sub LinkFolder(ByVal folder As String, ByVal target As String)
    If Not PathNative.PathIsDirectory(target) Then
      Directory.CreateDirectory(target)
    End If
    Dim source, link As String
    Dim security As IntPtr
    For Each file As String In Directory.GetFiles(folder)
      source = file
      link = target & source.Substring(source.LastIndexOf("\"c))
      FileNative.CreateHardLink(link, source, security)
    Next
    For Each subFolder As String In Directory.GetDirectories(folder)
      LinkFolder(subFolder, target & subFolder.Substring(subFolder.LastIndexOf("\"c)))
    Next
  End Sub

  ''' <summary>
  ''' Creates a junction for each folder path returned by ReadPath, named after the source inside
  ''' selectedPath; other paths are skipped.
  ''' </summary>
  Private Sub CreateJunctions()
    Dim source As String
    For Each item As String In ShellLauncher.ReadPath()
      source = item
      If PathNative.PathIsDirectory(source) Then
        JunctionNative.CreateJunction(selectedPath & source.Substring(source.LastIndexOf("\"c)), source)
      End If
    Next
  End Sub

  ''' <summary>
  ''' Ctrl limits the work to processes that open with SetQuota access and skips the privilege step;
  ''' otherwise SeDebugPrivilege is enabled and full access is requested.
  ''' </summary>
  Private Sub TrimWorkingSets()
    Dim size As Integer
    Dim userOnly As Boolean = isCtrlDown
    If Not userOnly Then
      Global.Shell.ListViewHelper.EnablePrivilege("SeDebugPrivilege")
    End If
    Dim process As IntPtr
    Dim processId As Integer
    Dim processIds(128) As Integer
    ' 512 bytes means at most 128 IDs, and size \ 4 gives the number returned; ID 0 is skipped
    ' below.
    EnumProcesses(processIds, 512, size)
    For i As Integer = 0 To size \ 4 - 1
      processId = processIds(i)
      If processId > 0 Then
        If userOnly Then
          process = KernelNative.OpenProcess(ProcessAccess.SetQuota, False, processId)
        Else
          process = KernelNative.OpenProcess(ProcessAccess.AllAccess, False, processId)
        End If
        If Not process = IntPtr.Zero Then
          ' Passing -1 for both sizes asks Windows to remove as many pages as possible from the
          ' process's working set.
          KernelNative.SetProcessWorkingSetSize(process, New IntPtr(-1), New IntPtr(-1))
          KernelNative.CloseHandle(process)
        End If
      End If
    Next
    OleNative.CoFreeUnusedLibraries()
  End Sub

  Private Sub ClearSystemCache()
    Dim reader As New MemoryInfoReader
    Dim cacheBytes, cacheMegabytes As ULong
    Dim info As MemoryInfoReader.CacheInformation = reader.GetCache()
    cacheBytes = CULng(info.CurrentSize.ToInt64())
    ' Integer division twice: 52,428,800 bytes gives 50 MB.
    cacheMegabytes = CUInt(cacheBytes \ 1024 \ 1024)
    Dim message, caption As String
    ' Ctrl shows the size and asks for confirmation first; Cancel leaves the cache untouched.
    If isCtrlDown Then
      message = CStr(cacheBytes) & " byte = " & CStr(cacheMegabytes) & " MB" & vbCrLf & "Clear now ?"
      caption = "System Cache"
      If MessageNative.MessageBoxEx(ownerWindow, message, caption, MessageBoxButtons.OKCancel Or MessageBoxIcon.Question, 0) = DialogResult.Cancel Then
        Return
      End If
    End If
    If Not reader.Clear() Then
      caption = "Error"
      message = "Error"
      MessageNative.MessageBoxEx(ownerWindow, caption, message, MessageBoxIcon.Error, 0)
    End If
  End Sub

  ''' <summary>
  ''' Each bookmark becomes a subkey named by the current subkey count padded to two digits (0 gives
  ''' "00", 12 gives "12") that holds the folder title and path, read back by FillGoToMenu.
  ''' </summary>
  Private Sub AddGoToFolder()
    Dim item As RegistryKey
    Dim list As RegistryKey = HandlerKeys.ContextMenuHandlerKey.CreateSubKey(MenuID.[GoTo].ToString)
    item = list.CreateSubKey(list.SubKeyCount.ToString.PadLeft(2, "0"c))
    item.SetValue("Text", New ShellFileInfo(selectedPath).Title)
    item.SetValue("Path", selectedPath)
  End Sub

  ''' <summary>
  ''' An Idle target browses the window to the path. A Starting target goes through a, then gets its
  ''' priority set unless that priority is Pause. A Running target starts a command line made of the
  ''' quoted target and its arguments.
  ''' </summary>
  Private Sub OpenShortcut(ByVal shortcut As ShortcutSettings)
    Select Case shortcut.TargetType
      Case Phase.Idle
        BrowseTo(shortcut.Target)
      Case Phase.Starting
        Dim process As IntPtr = a(shortcut.Target, Nothing, shortcut.Arguments, shortcut.StartDirectory, Global.Shell.ListViewHelper.ToNative(shortcut.WindowStyle))
        If shortcut.Priority <> Global.Shell.Phase.Pause Then
          FileNative.SetPriorityClass(process, Global.Shell.ListViewHelper.ToNative(shortcut.Priority))
        End If
      Case Phase.Running
        ' An empty start directory defaults to the target's folder.
        If String.IsNullOrEmpty(shortcut.StartDirectory) Then
          shortcut.StartDirectory = Path.GetDirectoryName(shortcut.Target)
        End If
        ' %1 becomes the quoted selection, or an empty string when selectedCount is 0 (a
        ' background click).
        StartCommand("""" & shortcut.Target & """ " & shortcut.Arguments.Replace("%1", If(selectedCount = 0, "", GetQuotedPaths())), shortcut.StartDirectory, shortcut.WindowStyle, shortcut.Priority)
    End Select
  End Sub

  ''' <summary>
  ''' Chooses the part GetPathPart returns; CopyPath maps keys 1, 2 and 3 to FileName, Extension and
  ''' BaseName.
  ''' </summary>
  Private Enum PathPart As Integer
    Full = 0
    FileName = 1
    Extension = 2
    BaseName = 3
  End Enum

#End Region

End Class
#End Region
