Imports System.Runtime.InteropServices

''' <summary>
''' kernel32: files, hard links and reparse points.
''' </summary>
Friend NotInheritable Class FileNative
    Private Sub New()
    End Sub

    <DllImport("kernel32", CharSet:=CharSet.Unicode, EntryPoint:="CreateHardLinkW", SetLastError:=True)>
    Public Shared Function CreateHardLink(ByVal fileName As String, ByVal existingFileName As String, ByVal securityAttributes As IntPtr) As Boolean
    End Function

    <DllImport("kernel32", CharSet:=CharSet.Unicode, EntryPoint:="CreateFileW", SetLastError:=True)>
    Public Shared Function CreateFile(ByVal fileName As String, ByVal access As FileAccessFlags, ByVal share As FileShareMode, ByVal securityAttributes As IntPtr, ByVal disposition As CreationDisposition, ByVal flags As FileFlagsAttributes, ByVal template As IntPtr) As IntPtr
    End Function

    <DllImport("kernel32", SetLastError:=True)>
    Public Shared Function GetFileInformationByHandle(ByVal handle As IntPtr, ByRef information As FileInformation) As Boolean
    End Function

    <DllImport("kernel32")>
    Public Shared Function CloseHandle(ByVal handle As IntPtr) As Boolean
    End Function

    <DllImport("kernel32", CharSet:=CharSet.Unicode, EntryPoint:="CreateDirectoryW", SetLastError:=True)>
    Public Shared Function CreateDirectory(ByVal path As String, ByVal securityAttributes As IntPtr) As Boolean
    End Function

    <DllImport("kernel32", SetLastError:=True)>
    Public Shared Function DeviceIoControl(ByVal device As IntPtr, ByVal controlCode As Integer, ByVal inBuffer As IntPtr, ByVal inSize As Integer, ByVal outBuffer As IntPtr, ByVal outSize As Integer, ByRef bytesReturned As Integer, ByVal overlapped As IntPtr) As Boolean
    End Function

    <DllImport("kernel32", CharSet:=CharSet.Unicode, EntryPoint:="GetFileAttributesW")>
    Public Shared Function GetFileAttributes(ByVal path As String) As Integer
    End Function

    <DllImport("kernel32")>
    Public Shared Function SetPriorityClass(ByVal process As IntPtr, ByVal priority As ProcessPriorityClass) As Boolean
    End Function
End Class

<Flags()>
Friend Enum FileAccessFlags
    None = 0
    FileGenericRead = &H120089
    FileGenericWrite = &H120116
End Enum

<Flags()>
Friend Enum FileShareMode
    None = 0
    Read = 1
    Write = 2
    Delete = 4
End Enum

Friend Enum CreationDisposition
    OpenExisting = 3
End Enum

<Flags()>
Friend Enum FileFlagsAttributes
    None = 0
    OpenReparsePoint = &H200000
    BackupSemantics = &H2000000
End Enum

''' <summary>
''' BY_HANDLE_FILE_INFORMATION.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Friend Structure FileInformation
    Public Attributes As Integer
    Public CreationTime, LastAccessTime, LastWriteTime As Long
    Public VolumeSerialNumber, FileSizeHigh, FileSizeLow, NumberOfLinks, FileIndexHigh, FileIndexLow As Integer
End Structure
