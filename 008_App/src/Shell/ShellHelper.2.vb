' Wraps Windows calls for the current process's rights and bitness, the desktop wallpaper and its
' layout, service removal, the clipboard, and finding a process's executable path. Each member is
' a shared call that keeps no state between calls. The clipboard members open the clipboard, do
' their work and close it before returning. The process-path members open a process handle, query
' it and close it before checking the result. The wallpaper setter keeps its own bitmap copy under
' the application data folder and points the system at that copy, and GetProcessPath picks one of
' three path queries from AppPaths.Version.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports Microsoft.Win32
Imports App.ErrorReporting
Imports App.Text

Namespace Shell
    Partial Public NotInheritable Class ShellHelper
        'Kiểm tra chương trình có đang chạy dưới quyền Administrator.
        Public Shared Function IsAdministrator() As Boolean
            ' Checks the token of the current Windows identity for membership in the built-in
            ' Administrators role.
            Dim Identity As WindowsIdentity = WindowsIdentity.GetCurrent()
            Dim P As New WindowsPrincipal(Identity)
            Return P.IsInRole(WindowsBuiltInRole.Administrator)
        End Function

        'Lấy đường dẫn ảnh nền desktop.
        'Đặt ảnh nền desktop.
        Public Shared Property WallpaperPath As String
            Get
                ' A 260-character buffer of nulls is filled by the native call and the text before
                ' the first null is the path; if the call writes nothing, the first null is at
                ' index 0 and the result is an empty string.
                Dim S As String = New String(ChrW(0), 260)
                NativeMethods.SystemParametersInfo(115, 260, S, SystemParameterFlags.None)
                Return S.Remove(S.IndexOf(ChrW(0)))
            End Get
            Set(value As String)
                ' A missing source file is ignored without error and the wallpaper is left
                ' unchanged.
                If Not File.Exists(value) Then Return
                Directory.CreateDirectory(AppDataPaths.DataFolder)
                ' The system wallpaper is always set to this private copy rather than to the
                ' caller's file.
                Dim F As String = AppDataPaths.DataFolder & "\Wallpaper.bmp"
                ' When the caller passes the copy itself (compared case-insensitively), the copy
                ' step is skipped, because deleting F first would destroy the source.
                If String.Compare(F, value, StringComparison.CurrentCultureIgnoreCase) <> 0 Then
                    ' The old copy is deleted first because File.Copy without an overwrite flag
                    ' throws if the target exists.
                    If File.Exists(F) Then File.Delete(F)
                    ' A .bmp source is copied byte for byte; any other format is decoded with
                    ' Image.FromFile and re-encoded as BMP, so C:\pics\a.jpg ends up as the bitmap
                    ' at F.
                    If String.Compare(Path.GetExtension(value), ".bmp", StringComparison.CurrentCultureIgnoreCase) = 0 Then
                        File.Copy(value, F)
                    Else
                        Using B As Image = Image.FromFile(value)
                            B.Save(F, ImageFormat.Bmp)
                        End Using
                    End If
                End If
                ' Applies the wallpaper from F, and SPIF_UPDATEINIFILE asks the system to persist
                ' the setting to the user profile.
                NativeMethods.SystemParametersInfo(20, 0, F, SystemParameterFlags.SPIF_UPDATEINIFILE)
            End Set
        End Property

        'Gets Flags indicating type of image to display on desktop.
        'Sets Flags indicating type of image to display on desktop.
        Public Shared Property WallpaperLayout As Priority
            Get
                ' Checked in order: a set TileWallpaper flag maps to Normal, otherwise a
                ' WallpaperStyle of "2" maps to High, and every other combination, including
                ' missing values (the style defaults to "0"), reads as Low.
                If RegistryHelper.GetFlagValue("HKEY_CURRENT_USER\Control Panel\Desktop", "TileWallpaper", False) Then Return Priority.Normal
                If RegistryHelper.GetValueOrDefault(Of String)("HKEY_CURRENT_USER\Control Panel\Desktop", "WallpaperStyle", "0") = "2" Then Return Priority.High
                Return Priority.Low
            End Get
            Set(value As Priority)
                ' The setter mirrors the getter and each case writes both values, so an earlier
                ' setting cannot leak through: Low writes tile 0 and style 0, Normal writes tile 1
                ' and style 0, and High writes tile 0 and style 2. Other Priority values write
                ' nothing.
                Select Case value
                    Case Priority.Low
                        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "TileWallpaper", "0")
                        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "WallpaperStyle", "0")
                    Case Priority.Normal
                        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "TileWallpaper", "1")
                        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "WallpaperStyle", "0")
                    Case Priority.High
                        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "TileWallpaper", "0")
                        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "WallpaperStyle", "2")
                End Select
            End Set
        End Property

        'Gets whether the current process is 64-bit.
        Public Shared ReadOnly Property Is64BitProcess As Boolean
            Get
                ' IntPtr is 8 bytes in a 64-bit process and 4 in a 32-bit one.
                Return IntPtr.Size = 8
            End Get
        End Property

        ''' <summary>
        ''' Releases handles from OpenSCManager and OpenService; SetLastError lets a failure be read
        ''' through Marshal.GetLastWin32Error.
        ''' </summary>
        <DllImport("advapi32.dll", EntryPoint:="CloseServiceHandle", SetLastError:=True)>
        Private Shared Function CloseScHandle(Handle As IntPtr) As Boolean
        End Function

        'Delete a service.
        Public Shared Sub RemoveService(ServiceName As String)
            Dim H, M As IntPtr
            Dim MachineName As String = Nothing
            Dim DatabaseName As String = Nothing
            ' Opens the local service control manager (machine and database names are both
            ' Nothing) with the access mask given as a raw value; a zero handle throws a
            ' Win32Exception built from the last error.
            H = NativeRegistry.OpenSCManager(MachineName, DatabaseName, &HF003F)
            If H <> IntPtr.Zero Then
                Try
                    ' If the service cannot be opened, the method returns without error, so a
                    ' missing service is not reported.
                    M = NativeRegistry.OpenService(H, ServiceName, &HF01FF)
                    If M <> IntPtr.Zero Then
                        Try
                            ' The service's registry subtree is removed only after DeleteService
                            ' reports success, and a zero result throws; either way the Finally
                            ' blocks close the service handle first and then the manager handle,
                            ' in reverse order of opening.
                            If NativeRegistry.DeleteService(M) > 0 Then
                                Using Services As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services", True)
                                    Services.DeleteSubKeyTree(ServiceName)
                                End Using
                            Else
                                Throw New Win32Exception()
                            End If
                        Finally
                            CloseScHandle(M)
                        End Try
                    End If
                Finally
                    CloseScHandle(H)
                End Try
            Else
                Throw New Win32Exception()
            End If
        End Sub

        'Gets the clipboard available format array.
        Public Shared Function GetClipboardFormats() As ClipboardFormat()
            ' The clipboard is opened without an owner window; EnumClipboardFormats is then called
            ' with the previous format each time, starting from None, until it returns zero.
            NativeMethods.OpenClipboard(IntPtr.Zero)
            Dim Format As ClipboardFormat
            Dim Formats As New List(Of ClipboardFormat)(5)
            Format = NativeMethods.EnumClipboardFormats(ClipboardFormat.None)
            Do While Format > 0
                Formats.Add(Format)
                Format = NativeMethods.EnumClipboardFormats(Format)
            Loop
            ' The clipboard must be closed so other applications can open it again.
            NativeMethods.CloseClipboard()
            Return Formats.ToArray()
        End Function

        ''' <summary>
        ''' Walks the same enumeration as GetClipboardFormats but stops at the first match, closing
        ''' the clipboard on both the early return and the normal return.
        ''' </summary>
        Public Shared Function ClipboardHasFormat(IconLocation As ClipboardFormat) As Boolean
            Dim ShellInfo As ClipboardFormat
            NativeMethods.OpenClipboard(IntPtr.Zero)
            ShellInfo = NativeMethods.EnumClipboardFormats(ClipboardFormat.None)
            Do While ShellInfo > 0
                If ShellInfo = IconLocation Then
                    NativeMethods.CloseClipboard()
                    Return True
                End If
                ShellInfo = NativeMethods.EnumClipboardFormats(ShellInfo)
            Loop
            NativeMethods.CloseClipboard()
            Return False
        End Function

        'Extracts file paths from HDROP stored in memory.
        Public Shared Function GetDroppedFiles(Hdrop As IntPtr) As String()
            Dim UpdateMode As String()
            Dim UpdateModeCount, UpdateModeIndex As Integer
            Dim UpdateModeValue As String
            Dim PropertyNamePath As String = Nothing
            ' With index -1, DragQueryFile returns the number of files instead of copying a name;
            ' a count of zero gives an empty array through New String(-1).
            UpdateModeCount = NativeShell.DragQueryFile(Hdrop, -1, PropertyNamePath, 0)
            UpdateMode = New String(UpdateModeCount - 1) {}
            For UpdateModeIndex = 0 To UpdateModeCount - 1
                ' Each name is read into a fresh 260-character null buffer and cut at the first
                ' null by TextUtils.TrimAtNull.
                UpdateModeValue = New String(ChrW(0), 260)
                NativeShell.DragQueryFile(Hdrop, UpdateModeIndex, UpdateModeValue, UpdateModeValue.Length)
                UpdateMode(UpdateModeIndex) = TextUtils.TrimAtNull(UpdateModeValue)
            Next
            Return UpdateMode
        End Function

        'Retrieves the file path list in the clipboard.
        Public Shared Function GetClipboardFiles() As String()
            NativeMethods.OpenClipboard(IntPtr.Zero)
            ' GetDroppedFiles runs before CloseClipboard because the HDROP handle belongs to the
            ' clipboard and is read while it is open; when there is no HDROP, the result is an
            ' empty array.
            Dim Data As IntPtr = NativeMethods.GetClipboardData(ClipboardFormat.CF_HDROP)
            Dim Values As String()
            If Data = IntPtr.Zero Then
                Values = New String(-1) {}
            Else
                Values = GetDroppedFiles(Data)
            End If
            NativeMethods.CloseClipboard()
            Return Values
        End Function

        'Put a text into the clipboard.
        Public Shared Sub SetClipboardText(Text As String)
            Dim Owner As IntPtr = Nothing
            NativeMethods.OpenClipboard(Owner)
            ' Emptying the clipboard makes this process its owner, which SetClipboardData needs.
            ' The HGlobal from StringToHGlobalAuto holds the text as Unicode on Windows, which
            ' matches CF_UNICODETEXT, and it is handed to the clipboard rather than freed here.
            NativeMethods.EmptyClipboard()
            NativeMethods.SetClipboardData(ClipboardFormat.CF_UNICODETEXT, Marshal.StringToHGlobalAuto(Text))
            NativeMethods.CloseClipboard()
        End Sub

        Public Shared Function GetProcessPath(Pid As Integer) As Object
            ' Compares AppPaths.Version with LogLevel thresholds to pick a path query: at or above
            ' Error it uses QueryProcessImagePath, at or above Info it uses GetProcessImageName,
            ' and anything lower uses GetProcessModulePath.
            Dim Version As LogLevel = AppPaths.Version
            If Version >= LogLevel.Error Then
                Return QueryProcessImagePath(Pid)
            End If
            If Version >= LogLevel.Info Then
                Return GetProcessImageName(Pid)
            End If
            Return GetProcessModulePath(Pid)
        End Function

        'Lấy đường dẫn đầy đủ của tiến trình bằng pid.
        Public Shared Function QueryProcessImagePath(Pid As Integer) As Object
            ' Requests limited and full query rights in one mask; the handle is closed before the
            ' result is checked, so both outcomes release it.
            Dim processHandle As IntPtr = KernelNative.OpenProcess(ProcessAccess.QueryLimitedInformation Or ProcessAccess.QueryInformation, False, Pid)
            Dim MaxLen As Integer
            Dim succeeded As Boolean
            Dim Buffer As String = New String(ChrW(0), 1024)
            MaxLen = Buffer.Length
            ' MaxLen goes in as the buffer capacity (1024) and comes back as the number of
            ' characters written, which is why the substring uses it; a 30-character path returns
            ' the first 30 characters.
            succeeded = KernelNative.QueryFullProcessImageName(processHandle, 0, Buffer, MaxLen)
            KernelNative.CloseHandle(processHandle)
            If succeeded Then
                Return Buffer.Substring(0, MaxLen)
            End If
            Throw New Win32Exception()
        End Function

        Public Shared Function GetProcessImageName(Pid As Integer) As Object
            Dim processHandle As IntPtr = KernelNative.OpenProcess(ProcessAccess.QueryInformation, False, Pid)
            Dim length As Integer
            Dim buffer As String = New String(ChrW(0), 1024)
            ' length is the number of characters copied, or 0 on failure.
            length = NativePsapi.GetProcessImageFileName(processHandle, buffer, buffer.Length)
            KernelNative.CloseHandle(processHandle)
            If length = 0 Then
                Throw New Win32Exception()
            End If
            ' The native result is a device path rather than a drive path, so it is passed through
            ' DevicePathConverter.ConvertFromNtPath before returning.
            Return DevicePathConverter.ConvertFromNtPath(buffer.Substring(0, length))
        End Function

        Public Shared Function GetProcessModulePath(Pid As Integer) As Object
            ' VMRead is requested along with query rights because GetModuleFileNameEx reads the
            ' module list from the target's memory; the zero module handle selects the process's
            ' main executable.
            Dim processHandle As IntPtr = KernelNative.OpenProcess(ProcessAccess.QueryInformation Or ProcessAccess.VMRead, False, Pid)
            Dim length As Integer
            Dim buffer As String = New String(ChrW(0), 1024)
            length = NativePsapi.GetModuleFileNameEx(processHandle, IntPtr.Zero, buffer, buffer.Length)
            KernelNative.CloseHandle(processHandle)
            If length = 0 Then
                Throw New Win32Exception()
            End If
            Return buffer.Substring(0, length)
        End Function
    End Class
End Namespace
