' Finds icons and localized strings for shell objects, lists the system date and time formats, and
' reads and writes INI files through the Windows profile APIs. Icon lookups form a chain: a
' process, CLSID, extension or icon-location string is resolved to a file path and index, through
' the registry or ParseIconLocation, and then ends in ExtractIconByIndex or IconResource.
' ResolveMuiCacheString consults registry caches before loading a resource string, and it stores
' new results in the application's own cache key. The format enumerators share two shared lists
' that native callbacks fill, so each list is reset just before its enumeration starts. The INI
' writers clear the file attributes around each write and restore them afterwards.
Imports System.ComponentModel
Imports System.IO
Imports System.Threading
Imports Microsoft.Win32

Namespace Shell
    Partial Public NotInheritable Class ShellHelper
        ''' <summary>
        ''' Filled by AddDateFormat and AddTimeFormat during a native enumeration; each Get call
        ''' replaces its list before enumerating, so the results of one call do not carry into the
        ''' next.
        ''' </summary>
        Private Shared dateFormats As List(Of String)
        Private Shared timeFormats As List(Of String)

        'Lấy icon của process.
        Public Shared Function GetProcessIcon(Process As Process) As Icon
            ' Always asks the window for the small icon; unlike the two-argument overload, it does
            ' not fall back to the executable when the process has no main window.
            Dim F As New IconLoader(Process.MainWindowHandle)
            Return F.GetIcon(False)
        End Function

        Public Shared Function GetProcessIcon(Process As Process, UseLargeIcon As Boolean) As Icon
            ' Without a main window, the icon comes from the executable file; a leading \??\ on
            ' the module path is removed so it can be used as an ordinary file path.
            If Process.MainWindowHandle = IntPtr.Zero Then
                Dim PathFile As String = Process.MainModule.FileName
                If PathFile.StartsWith("\??\") Then
                    PathFile = PathFile.Substring(4)
                End If
                Return GetFileIcon(PathFile, UseLargeIcon)
            Else
                Dim F As New IconLoader(Process.MainWindowHandle)
                Return F.GetIcon(UseLargeIcon)
            End If
        End Function

        'Gets the string of a mui resource path.
        '@%ProgramFiles%\Windows Journal\JournalCore.dll,-614
        Public Shared Function ResolveMuiCacheString(MuiResourcePath As String, Optional AllowReadCache As Boolean = True, Optional SaveCacheIfFound As Boolean = True) As String
            ' Only strings starting with @ are treated as resource references; anything else,
            ' including null or empty, is returned as given.
            If String.IsNullOrEmpty(MuiResourcePath) OrElse MuiResourcePath(0) <> "@"c Then Return MuiResourcePath
            Dim Result As String
            Dim Position As Integer

            If AllowReadCache Then
                ' The application's own cache key is checked first. On a miss, AppPaths.Version
                ' chooses a system MUI cache key: Debug, Info or Warn read one location, Error
                ' reads another, and other values skip the system lookup.
                Result = RegistryHelper.GetValueAs(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\MUICache", MuiResourcePath)
                If Not String.IsNullOrEmpty(Result) Then Return Result
                Select Case AppPaths.Version
                    Case LogLevel.Debug, LogLevel.Info, LogLevel.Warn
                        Result = RegistryHelper.GetValueAs(Of String)("HKEY_CURRENT_USER\Software\Microsoft\Windows\ShellNoRoam\MUICache", MuiResourcePath)
                    Case LogLevel.Error
                        Result = RegistryHelper.GetValueAs(Of String)("HKEY_CURRENT_USER\Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\MuiCache", MuiResourcePath)
                End Select
                If Not String.IsNullOrEmpty(Result) Then Return Result
            End If
            ' The last comma splits the file from the resource id. For @%SystemRoot%\x.dll,-12 the
            ' file is %SystemRoot%\x.dll, expanded, and Substring(Position + 2) skips the comma
            ' and minus sign to give 12. With no comma, the input is returned unchanged.
            Position = MuiResourcePath.LastIndexOf(",")
            If Position < 0 Then Return MuiResourcePath
            Try
                Using Res As New IconResource(Environment.ExpandEnvironmentVariables(MuiResourcePath.Substring(1, Position - 1)))
                    Dim Res2 As String = Res.GetString(CInt(MuiResourcePath.Substring(Position + 2)))
                    ' An empty resource string is neither cached nor returned, and a
                    ' Win32Exception while loading is swallowed; in both cases the result is the
                    ' original reference string.
                    If Res2.Length > 0 Then
                        If SaveCacheIfFound Then
                            Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\MUICache", MuiResourcePath, Res2)
                        End If
                        Return Res2
                    End If
                End Using
            Catch ex As Win32Exception
            End Try
            Return MuiResourcePath
        End Function

        Public Shared Function GetIconFromLocation(IconLocation As String, Width As Integer, Height As Integer) As Icon
            If String.IsNullOrEmpty(IconLocation) Then Return Nothing
            ' ParseIconLocation removes the index from IconLocation in place (ByRef), so the
            ' trimmed path passed to IconResource no longer contains it; any Win32Exception gives
            ' Nothing instead of an error.
            Dim RealPage As Integer = ParseIconLocation(IconLocation)
            Try
                Using ApiFunc As New IconResource(IconLocation.Trim(""""c, Convert.ToChar(32)))
                    Return ApiFunc.GetIcon(RealPage, Width, Height)
                End Using
            Catch ex As Win32Exception
                Return Nothing
            End Try
        End Function

        Public Shared Function ParseIconLocation(ByRef IconLocation As String) As Integer
            ' The code relies on the native call splitting "path,index" inside the string itself
            ' by writing a null where the index began, and it cuts the text at that null:
            ' C:\x.dll,3 returns 3 and leaves C:\x.dll. A null at position 0 is not cut.
            Dim Index As Integer = NativeIconApi.PathParseIconLocation(IconLocation)
            Dim ShellPageId As Integer = IconLocation.IndexOf(ChrW(0))
            If ShellPageId > 0 Then
                IconLocation = IconLocation.Remove(ShellPageId)
            End If
            Return Index
        End Function

        Public Shared Function GetFileIcon(IconLocation As String) As Icon
            Return GetFileIcon(IconLocation, False)
        End Function

        Public Shared Function GetFileIcon(IconLocation As String, UseLargeIcon As Boolean) As Icon
            Dim Index As Integer = ParseIconLocation(IconLocation)
            ' Quotes and spaces are trimmed after parsing, so quoted paths such as "C:\x.exe",1
            ' work. An index of -1 is raised to 0 because ExtractIconEx treats -1 as a request for
            ' the icon count rather than for an icon.
            IconLocation = IconLocation.Trim(""""c, Convert.ToChar(32))
            If Index = -1 Then Index = 0
            Return ExtractIconByIndex(IconLocation, Index, UseLargeIcon)
        End Function

        Public Shared Function GetIconByIndex(FilePath As String, Index As Integer) As Icon
            Return ExtractIconByIndex(FilePath, Index, False)
        End Function

        'Extracts an icon resource.
        Public Shared Function ExtractIconByIndex(FilePath As String, Index As Integer, UseLargeIcon As Boolean) As Icon
            ' Exactly one icon is requested. The argument order decides whether Start receives the
            ' large or the small icon, while Limit fills the other slot; a zero handle in Start
            ' returns Nothing.
            Dim Start As IntPtr = Nothing, Limit As IntPtr
            If UseLargeIcon Then
                Limit = IntPtr.Zero
                NativeShell.ExtractIconEx(FilePath, Index, Start, Limit, 1)
            Else
                Limit = IntPtr.Zero
                NativeShell.ExtractIconEx(FilePath, Index, Limit, Start, 1)
            End If
            If Start = IntPtr.Zero Then Return Nothing
            Return Icon.FromHandle(Start)
        End Function

        'Gets the icon associated with a file's extension.
        Public Shared Function GetIconForPath(FilePath As String) As Icon
            Return GetIconByExtension(FilePath, False)
        End Function

        Public Shared Function GetIconByExtension(FilePath As String, UseLargeIcon As Boolean) As Icon
            ' Executables carry their own icon, so .exe in any case is read from the file itself;
            ' every other extension, including none, goes through the registry lookup.
            Dim Extension As String = Path.GetExtension(FilePath)
            If String.Compare(Extension, ".exe", StringComparison.CurrentCultureIgnoreCase) = 0 Then
                Return GetFileIcon(FilePath, UseLargeIcon)
            End If
            Return GetIconForExtension(Path.GetExtension(FilePath), UseLargeIcon)
        End Function

        Public Shared Function GetIconForExtension(Extension As String) As Icon
            Return GetIconForExtension(Extension, False)
        End Function

        Public Shared Function GetIconForExtension(Extension As String, UseLargeIcon As Boolean) As Icon
            Dim ClassId As String = GetDefaultIconLocation(Extension)
            If String.IsNullOrEmpty(ClassId) Then Return Nothing
            Return GetFileIcon(ClassId, UseLargeIcon)
        End Function

        Public Shared Function GetIconLocationForPath(FilePath As String) As String
            Dim Extension As String = Path.GetExtension(FilePath)
            ' Mirrors GetIconByExtension but returns the location string instead of loading the
            ' icon.
            If String.Compare(Extension, ".exe", StringComparison.CurrentCultureIgnoreCase) = 0 Then
                Return FilePath
            End If
            Return GetDefaultIconLocation(Extension)
        End Function

        Public Shared Function GetDefaultIconLocation(Extension As String) As String
            Dim ClassKey As RegistryKey
            ' The default value of HKCR\<ext> names the file class, so .abc with the default
            ' abcfile leads to HKCR\abcfile\DefaultIcon. Without a class name, the extension key
            ' itself is searched for DefaultIcon, and the method returns Nothing when either key
            ' is missing.
            Dim ClassName As String = RegistryHelper.GetValueOrDefault(Of String)("HKEY_CLASSES_ROOT\" & Extension, "", "")
            If String.IsNullOrEmpty(ClassName) Then
                ClassKey = Registry.ClassesRoot.OpenSubKey(Extension)
            Else
                ClassKey = Registry.ClassesRoot.OpenSubKey(ClassName)
            End If
            If ClassKey IsNot Nothing Then
                Dim IconKey As RegistryKey = ClassKey.OpenSubKey("DefaultIcon")
                If IconKey IsNot Nothing Then
                    Return RegistryHelper.GetValue(Of String)(IconKey, String.Empty, String.Empty)
                End If
            End If
            Return Nothing
        End Function

        Public Shared Function GetClsidIcon(ClassId As String) As Icon
            Return GetClsidIcon(ClassId, False)
        End Function

        Public Shared Function GetClsidIcon(ClassId As String, UseLargeIcon As Boolean) As Icon
            Dim Result As Icon
            ' The CLSID's DefaultIcon location is preferred; if it is empty, the InProcServer32
            ' module path is used as the icon source.
            Dim F As String = CStr(RegistryHelper.GetRawValue("HKEY_CLASSES_ROOT\CLSID\" & ClassId & "\DefaultIcon", ""))
            If String.IsNullOrEmpty(F) Then F = CStr(RegistryHelper.GetRawValue("HKEY_CLASSES_ROOT\CLSID\" & ClassId & "\InProcServer32", ""))
            Result = Nothing
            If Not String.IsNullOrEmpty(F) Then
                Result = GetFileIcon(F, UseLargeIcon)
                ' If index-based extraction gives nothing and the string names an existing file,
                ' the shell-associated icon is tried; any failure there leaves Result as Nothing.
                If Result Is Nothing AndAlso File.Exists(F) Then
                    Try
                        Result = Icon.ExtractAssociatedIcon(F)
                    Catch
                    End Try
                End If
            End If
            Return Result
        End Function

        Public Shared Function GetDateFormats() As String()
            ' The list must exist before enumerating because AddDateFormat appends to it from the
            ' callback; DATE_LONGDATE limits the results to the long date formats of the current
            ' thread's culture.
            dateFormats = New List(Of String)()
            KernelNative.EnumDateFormatsEx(New KernelNative.DateFormatCallback(AddressOf AddDateFormat), Thread.CurrentThread.CurrentCulture.LCID, DateFormatFlags.DATE_LONGDATE)
            Return dateFormats.ToArray()
        End Function

        Private Shared Function AddDateFormat(DateFormat As String, CalendarType As Integer) As Boolean
            dateFormats.Add(DateFormat)
            ' Returning True tells the enumerator to continue with the next format.
            Return True
        End Function

        Public Shared Function GetTimeFormats() As String()
            timeFormats = New List(Of String)()
            ' Follows the same pattern as GetDateFormats with flags 0, collecting the culture's
            ' time formats into timeFormats.
            KernelNative.EnumTimeFormats(New KernelNative.TimeFormatCallback(AddressOf AddTimeFormat), Thread.CurrentThread.CurrentCulture.LCID, 0)
            Return timeFormats.ToArray()
        End Function

        Private Shared Function AddTimeFormat(TimeFormat As String) As Boolean
            timeFormats.Add(TimeFormat)
            Return True
        End Function

        'Đọc thông tin được ghi dưới dạng string trong file cấu hình.
        Public Shared Function ReadIniString(IniFilePath As String, Section As String, Key As String, [Default] As String) As String
            ' A 1024-character null buffer receives the value and is cut at the first null; a
            ' missing key gives Default, and longer values are truncated to fit the buffer.
            Dim Value As String = New String(ChrW(0), 1024)
            KernelNative.GetPrivateProfileString(Section, Key, [Default], Value, Value.Length, IniFilePath)
            Return Value.Remove(Value.IndexOf(ChrW(0)))
        End Function

        'Đọc thông tin được ghi dưới dạng int trong file cấu hình.
        Public Shared Function ReadIniInt(IniFilePath As String, Section As String, Key As String, [Default] As Integer) As Integer
            ' The profile API returns Default when the key is missing.
            Return KernelNative.GetPrivateProfileInt(Section, Key, [Default], IniFilePath)
        End Function

        'Đọc chuỗi trong file cấu hình; giá trị dạng %KEY% được tra trong mục Strings.
        Public Shared Function ReadIniLocalizedString(IniFilePath As String, Section As String, Key As String, [Default] As String) As String
            Dim CIniFilePath As String = ReadIniString(IniFilePath, Section, Key, [Default])

            If CIniFilePath IsNot Nothing Then
                CIniFilePath = CIniFilePath.Trim()
                ' A value wrapped in percent signs is an indirection: %AppName% looks up AppName
                ' in [Strings] and strips the surrounding quotes, so AppName="My App" gives My
                ' App. A missing [Strings] entry reads back as an empty string, and that is what
                ' is returned.
                If CIniFilePath.StartsWith("%") AndAlso CIniFilePath.EndsWith("%") Then
                    Dim WarpIniFilePath As String = ReadIniString(IniFilePath, "Strings", CIniFilePath.Substring(1, CIniFilePath.Length - 2), Nothing)
                    If WarpIniFilePath IsNot Nothing Then Return WarpIniFilePath.Trim(""""c)
                End If
            End If
            Return CIniFilePath
        End Function

        'Ghi một giá trị vào file cấu hình.
        Public Shared Sub WriteIniString(IniFilePath As String, Section As String, Key As String, Value As String)
            ' The file must exist, since GetAttributes throws otherwise; attributes such as
            ' read-only are cleared for the write, and the original attributes are put back
            ' afterwards.
            Dim Current As FileAttributes = File.GetAttributes(IniFilePath)
            File.SetAttributes(IniFilePath, FileAttributes.Normal)
            KernelNative.WritePrivateProfileString(Section, Key, Value, IniFilePath)
            File.SetAttributes(IniFilePath, Current)
        End Sub

        'Ghi Section và Key hàng loạt vào file cấu hình.
        Public Shared Sub WriteIniEntries(IniFilePath As String, Section As IniEntry())
            ' Uses the same attribute handling as WriteIniString, applied once around the whole
            ' batch; entries are written in array order, so a later entry with the same section
            ' and key wins.
            Dim Current As FileAttributes = File.GetAttributes(IniFilePath)
            File.SetAttributes(IniFilePath, FileAttributes.Normal)
            Dim Stack As IniEntry
            For Each Items As IniEntry In Section
                Stack = Items
                KernelNative.WritePrivateProfileString(Stack.Section, Stack.Key, Stack.Value, IniFilePath)
            Next
            File.SetAttributes(IniFilePath, Current)
        End Sub

        ''' <summary>
        ''' One section, key and value triple written by WriteIniEntries.
        ''' </summary>
        Public Structure IniEntry
            Public Section As String
            Public Key As String
            Public Value As String
        End Structure
    End Class
End Namespace
