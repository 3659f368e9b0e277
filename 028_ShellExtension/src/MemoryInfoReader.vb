Imports System.Runtime.InteropServices

''' <summary>
''' The system file cache: its size, and emptying it.
''' </summary>
Friend NotInheritable Class MemoryInfoReader
    Private Const SystemFileCacheInformation As Integer = 21

    <StructLayout(LayoutKind.Sequential)>
    Public Structure CacheInformation
        Public CurrentSize, PeakSize As IntPtr
        Public PageFaultCount As Integer
        Public MinimumWorkingSet, MaximumWorkingSet, CurrentSizeIncludingTransitionInPages, PeakSizeIncludingTransitionInPages As IntPtr
        Public TransitionRePurposeCount, Flags As Integer
    End Structure

    <DllImport("ntdll")>
    Private Shared Function NtQuerySystemInformation(ByVal infoClass As Integer, ByRef info As CacheInformation, ByVal length As Integer, ByVal returnLength As IntPtr) As Integer
    End Function

    <DllImport("kernel32")>
    Private Shared Function SetSystemFileCacheSize(ByVal minimumSize As IntPtr, ByVal maximumSize As IntPtr, ByVal flags As Integer) As Boolean
    End Function

    Public Function GetCache() As CacheInformation
        Dim info As New CacheInformation
        NtQuerySystemInformation(SystemFileCacheInformation, info, Marshal.SizeOf(info), IntPtr.Zero)
        Return info
    End Function

    ''' <summary>
    ''' Empties the cache (limits of -1 and -1); False when Windows refuses.
    ''' </summary>
    Public Function Clear() As Boolean
        Return SetSystemFileCacheSize(New IntPtr(-1), New IntPtr(-1), 0)
    End Function
End Class
