Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' The subst command: maps a folder to a drive letter (a DOS device), removes a mapping, and
''' tells the folder behind a letter. Drives are written "K:".
''' </summary>
Friend NotInheritable Class SubstCommand
    Private Const RemoveDefinition As Integer = 2
    Private Const SubstPrefix As String = "\??\"

    Private Sub New()
    End Sub

    ''' <summary>
    ''' With notifyShell, Explorer is told that the drive came.
    ''' </summary>
    Public Shared Sub Add(ByVal drive As String, ByVal path As String, ByVal notifyShell As Boolean)
        If KernelNative.DefineDosDevice(0, drive, path) AndAlso notifyShell Then Notify(ShellChangeEvent.SHCNE_DRIVEADD, drive)
    End Sub

    Public Shared Sub Remove(ByVal drive As String, ByVal notifyShell As Boolean)
        If KernelNative.DefineDosDevice(RemoveDefinition, drive, Nothing) AndAlso notifyShell Then Notify(ShellChangeEvent.SHCNE_DRIVEREMOVED, drive)
    End Sub

    Public Shared Function Exists(ByVal drive As String) As Boolean
        Dim path As String = Nothing
        Return TryGetPath(drive, path)
    End Function

    ''' <summary>
    ''' False for a letter that is free or is a real drive.
    ''' </summary>
    Public Shared Function TryGetPath(ByVal drive As String, ByRef path As String) As Boolean
        Dim target As New StringBuilder(1024)
        If KernelNative.QueryDosDevice(drive, target, target.Capacity) = 0 OrElse Not target.ToString().StartsWith(SubstPrefix) Then Return False
        path = target.ToString().Substring(SubstPrefix.Length)
        Return True
    End Function

    Private Shared Sub Notify(ByVal change As ShellChangeEvent, ByVal drive As String)
        Dim item As IntPtr = Marshal.StringToHGlobalUni(drive & "\")
        Try
            NativeShell.SHChangeNotify(change, ShellChangeFlags.SHCNF_PATHW, item, IntPtr.Zero)
        Finally
            Marshal.FreeHGlobal(item)
        End Try
    End Sub
End Class
