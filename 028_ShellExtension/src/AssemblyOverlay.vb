' Supplies a shell icon overlay, registered under Explorer's ShellIconOverlayIdentifiers key in
' HKLM, for files that pass an extension filter and the ErrorLog.IsManagedAssembly check.
' GetOverlayInfo writes the icon path into the caller's buffer. It also reloads the filter switch
' and the lowercased extension list from the Assembly subkey of HandlerKeys.IconOverlayKey into
' instance fields. IsMemberOf reads those fields, so it filters only after GetOverlayInfo has run
' on the same instance.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

<ComClass(AssemblyOverlay.ClassId)>
Public NotInheritable Class AssemblyOverlay
    Implements IPathResolver

    Public Const ClassId As String = "26121986-0000-0000-0000-000000000013"
    ''' <summary>
    ''' Set only by GetOverlayInfo; until then it is False and IsMemberOf skips the extension
    ''' filter.
    ''' </summary>
    Private m_filterEnabled As Boolean
    Private m_filters() As String
    Public Const ClassIdBraced As String = "{" & ClassId & "}"
    Private Const RegistryPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\BelvaNia.IconOverlayAssembly"

    Public Sub New()
    End Sub

    Private Function GetOverlayInfo(ByVal iconFile As IntPtr, ByVal maxLength As Integer, ByRef iconIndex As Integer, ByRef flags As Integer) As Integer Implements IPathResolver.ResolveHandleRange
        flags = 1
        Dim result As Integer

        ' Null-terminated and padded with nulls to maxLength, so copying maxLength characters
        ' stays inside the string.
        Dim iconPath As String = (AppPaths.DataDirectory & "\IconOverlay\DN.ico" & ChrW(0)).PadRight(maxLength, ChrW(0))
        Marshal.Copy(iconPath, 0, iconFile, maxLength)

        m_filterEnabled = RegistryHelper.GetSubKeyValue(HandlerKeys.IconOverlayKey, "Assembly", "EnableFilter", True)
        If m_filterEnabled Then
            m_filters = CStr(RegistryHelper.GetSubKeyValue(HandlerKeys.IconOverlayKey, "Assembly", "Filter", "exe|dll|netmodule")).Split("|"c)
            ' Splitting "exe|DLL" gives {"exe", "DLL"}; lowercasing each entry lets it match the
            ' lowercased extension in IsMemberOf.
            For index As Integer = 0 To m_filters.Length - 1
                m_filters(index) = m_filters(index).ToLower
            Next
        End If

        Return result
    End Function

    Private Function GetPriority(ByRef priority As Integer) As Integer Implements IPathResolver.ResolveStatus
        priority = 0
        Dim result As Integer

        Return result
    End Function

    ''' <summary>
    ''' Returns 1 to skip a path and 0, the default of result, once every check passes. The text
    ''' after the last dot of the file name is compared with the filters. For example,
    ''' "C:\bin\App.DLL" gives the extension "dll", which is in the default list. A name whose last
    ''' dot is its first character, like ".dll", is skipped. A name without a dot is compared whole.
    ''' </summary>
    Private Function IsMemberOf(ByVal path As String, ByVal attributes As Integer) As Integer Implements IPathResolver.ResolvePath
        If (attributes And 16) <> 0 OrElse PathNative.PathIsRoot(path) Then Return 1
        'check if there is a file extension
        Dim result, index As Integer
        Dim found As Boolean
        If m_filterEnabled Then
            index = path.LastIndexOf("\"c)
            ' A path with no backslash after its first character bypasses the extension filter.
            If index > 0 Then
                Dim extension As String = path.Substring(index + 1)
                index = extension.LastIndexOf("."c)
                If index = 0 Then Return 1
                extension = extension.Substring(index + 1).ToLower
                For filterIndex As Integer = 0 To m_filters.Length - 1
                    If m_filters(filterIndex) = extension Then
                        found = True
                        Exit For
                    End If
                Next
                If Not found Then Return 1
            End If
        End If
        ' A matching extension is still claimed only when ErrorLog.IsManagedAssembly accepts the
        ' path, and this check runs after the string checks.
        If Not ErrorLog.IsManagedAssembly(path) Then Return 1
        Return result
    End Function

#Region "Registry"
    'HKLM, R/W

    <ComUnregisterFunction()>
    Private Shared Sub UnregisterFunction(ByVal t As Type)
        SetRegistered(False)
    End Sub

    Public Shared Function IsRegistered() As Boolean
        Return RegistryHelper.GetSubKeyValue(Registry.LocalMachine, RegistryPath, "", "") = ClassIdBraced
    End Function

    ''' <summary>
    ''' Registering stores the braced class id as the key's default value, which is what
    ''' IsRegistered compares. Unregistering deletes the key and does nothing if it is absent.
    ''' </summary>
    Public Shared Sub SetRegistered(ByVal value As Boolean)
        If value Then
            RegistryHelper.SetSubKeyValue(Registry.LocalMachine, RegistryPath, "", ClassIdBraced)
        Else
            Registry.LocalMachine.DeleteSubKey(RegistryPath, False)
        End If
    End Sub

    Public Shared Function IsFilterEnabled() As Boolean
        Return RegistryHelper.GetSubKeyValue(HandlerKeys.IconOverlayKey, "Assembly", "EnableFilter", True)
    End Function

    Public Shared Sub SetEnableFilter(ByVal value As Boolean)
        Using key As RegistryKey = HandlerKeys.IconOverlayKey.CreateSubKey("Assembly")
            key.SetValue("EnableFilter", value)
        End Using
    End Sub

    Public Shared Function GetFilter() As String
        Return RegistryHelper.GetSubKeyValue(HandlerKeys.IconOverlayKey, "Assembly", "Filter", "exe|dll|netmodule")
    End Function

    ''' <summary>
    ''' A null or empty value stores the default list rather than an empty filter.
    ''' </summary>
    Public Shared Sub SetFilter(ByVal value As String)
        If String.IsNullOrEmpty(value) Then value = "exe|dll|netmodule"
        RegistryHelper.SetSubKeyValue(HandlerKeys.IconOverlayKey, "Assembly", "Filter", value)
    End Sub
#End Region
End Class
