' Supplies a shell icon overlay, registered under Explorer's ShellIconOverlayIdentifiers key in
' HKLM, for any path whose attributes carry the reparse point bit. GetOverlayInfo reports the
' JT.ico path under the install directory. IsMemberOf decides from the attributes value alone,
' without opening the path or reading its reparse tag.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

<ComClass(JunctionOverlay.ClassId)>
Public NotInheritable Class JunctionOverlay
    Implements IPathResolver

    Public Const ClassId As String = "26121986-0000-0000-0000-000000000011"
    Public Const ClassIdBraced As String = "{" & ClassId & "}"
    Private Const RegistryPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\BelvaNia.IconOverlayJunction"

    Public Sub New()
    End Sub

    Private Function GetOverlayInfo(ByVal iconFile As IntPtr, ByVal maxLength As Integer, ByRef iconIndex As Integer, ByRef flags As Integer) As Integer Implements IPathResolver.ResolveHandleRange
        flags = 1
        Dim result As Integer

        Dim iconPath As String = (AppPaths.InstallDirectory & "\DATA\IconOverlay\JT.ico").PadRight(maxLength, ControlChars.NullChar)
        Marshal.Copy(iconPath, 0, iconFile, maxLength)

        Return result
    End Function

    Private Function GetPriority(ByRef priority As Integer) As Integer Implements IPathResolver.ResolveStatus
        priority = 0
        Dim result As Integer

        Return result
    End Function

    Private Function IsMemberOf(ByVal path As String, ByVal attributes As Integer) As Integer Implements IPathResolver.ResolvePath
        ' After inverting attributes, the test is nonzero exactly when the reparse bit is clear.
        ' Such paths return 1, and all others fall through to return 0.
        If ((Not attributes) And 1024) <> 0 Then Return 1 'FILE_ATTRIBUTE_REPARSE_POINT = &H400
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

    ''' <summary>
    ''' Registering stores the braced class id as the key's default value; unregistering deletes the
    ''' key and ignores its absence.
    ''' </summary>
    Public Shared Sub SetRegistered(ByVal value As Boolean)
        If value Then
            RegistryHelper.SetSubKeyValue(Registry.LocalMachine, RegistryPath, "", ClassIdBraced)
        Else
            Registry.LocalMachine.DeleteSubKey(RegistryPath, False)
        End If
    End Sub
#End Region
End Class
