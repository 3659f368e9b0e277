' Supplies a shell icon overlay for files with more than one hard link. Like the other overlay
' classes, it is registered under Explorer's ShellIconOverlayIdentifiers key in HKLM.
' GetOverlayInfo reports the HL.ico path under the install directory. IsMemberOf reads the link
' count through a native file handle and returns 1 to skip a path or 0 to claim it.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

<ComClass(HardLinkOverlay.ClassId)>
Public NotInheritable Class HardLinkOverlay
    Implements IPathResolver

    Public Const ClassId As String = "26121986-0000-0000-0000-000000000012"
    Public Const ClassIdBraced As String = "{" & ClassId & "}"
    Private Const RegistryPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\BelvaNia.IconOverlayHardLink"

    Public Sub New()
    End Sub

    Private Function GetOverlayInfo(ByVal iconFile As IntPtr, ByVal maxLength As Integer, ByRef iconIndex As Integer, ByRef flags As Integer) As Integer Implements IPathResolver.ResolveHandleRange
        flags = 1
        Dim result As Integer

        ' Padded with null characters to maxLength, so copying maxLength characters stays inside the
        ' string and the path is terminated.
        Dim iconPath As String = (AppPaths.InstallDirectory & "\DATA\IconOverlay\HL.ico").PadRight(maxLength, ControlChars.NullChar)
        Marshal.Copy(iconPath, 0, iconFile, maxLength)

        Return result
    End Function

    Private Function GetPriority(ByRef priority As Integer) As Integer Implements IPathResolver.ResolveStatus
        priority = 0
        Dim result As Integer

        Return result
    End Function

    Private Function IsMemberOf(ByVal path As String, ByVal attributes As Integer) As Integer Implements IPathResolver.ResolvePath
        If (attributes And 16) <> 0 OrElse PathNative.PathIsRoot(path) Then Return 1

        Dim info As FileInformation
        ' No access rights are requested, because only the file's metadata is read through the
        ' handle.
        Dim handle As IntPtr = FileNative.CreateFile(path, FileAccessFlags.None, FileShareMode.None, IntPtr.Zero, CreationDisposition.OpenExisting, FileFlagsAttributes.None, IntPtr.Zero)
        ' Both a zero handle and -1, the invalid handle value, count as failure and skip the path.
        If handle = IntPtr.Zero OrElse handle = New IntPtr(-1) Then Return 1
        FileNative.GetFileInformationByHandle(handle, info)
        FileNative.CloseHandle(handle)
        ' A file with one link is skipped, and so is a count of zero, which info keeps if the
        ' query wrote nothing. Two or more links claim the file.
        If info.NumberOfLinks <= 1 Then Return 1
        Dim result As Integer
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

    Public Shared Sub SetRegistered(ByVal value As Boolean)
        If value Then
            RegistryHelper.SetSubKeyValue(Registry.LocalMachine, RegistryPath, "", ClassIdBraced)
        Else
            Registry.LocalMachine.DeleteSubKey(RegistryPath, False)
        End If
    End Sub
#End Region
End Class
