Imports System.ComponentModel
Imports System.Runtime.InteropServices

''' <summary>
''' The system file cache: its figures (ntdll NtQuerySystemInformation, SystemFileCacheInformation),
''' the limits of its working set (kernel32 SetSystemFileCacheSize) and flushing it. Changing it
''' needs the quota privilege, which is turned on when the controller is made.
''' </summary>
Friend Class CacheController
    Private Const SystemFileCacheInformation As Integer = 21

    <StructLayout(LayoutKind.Sequential)>
    Private Structure SYSTEM_FILECACHE_INFORMATION
        Public CurrentSize As IntPtr
        Public PeakSize As IntPtr
        Public PageFaultCount As Integer
        Public MinimumWorkingSet As IntPtr
        Public MaximumWorkingSet As IntPtr
        Public CurrentSizeIncludingTransitionInPages As IntPtr
        Public PeakSizeIncludingTransitionInPages As IntPtr
        Public TransitionRePurposeCount As Integer
        Public Flags As Integer
    End Structure

    Private Declare Function NtQuerySystemInformation Lib "ntdll" (ByVal infoClass As Integer, ByRef info As SYSTEM_FILECACHE_INFORMATION, ByVal length As Integer, ByVal returnLength As IntPtr) As Integer
    Private Declare Function SetSystemFileCacheSize Lib "kernel32" (ByVal minimumSize As IntPtr, ByVal maximumSize As IntPtr, ByVal flags As Integer) As Boolean

    Private ReadOnly _enabled As Boolean

    Public Sub New()
        Try
            Shell.ListViewHelper.EnablePrivilege("SeIncreaseQuotaPrivilege")
            _enabled = True
        Catch ex As Win32Exception
        End Try
    End Sub

    ''' <summary>
    ''' False when this process cannot have the privilege, so the limits cannot be changed.
    ''' </summary>
    Public ReadOnly Property Enabled As Boolean
        Get
            Return _enabled
        End Get
    End Property

    Public ReadOnly Property Statistics As CacheStatistics
        Get
            Dim info As New SYSTEM_FILECACHE_INFORMATION
            Dim status As Integer = NtQuerySystemInformation(SystemFileCacheInformation, info, Marshal.SizeOf(info), IntPtr.Zero)
            If status <> 0 Then Throw New InvalidOperationException(String.Format("NtQuerySystemInformation: 0x{0:X8}", status))
            Return New CacheStatistics(info.CurrentSize.ToInt64(), info.PeakSize.ToInt64(), info.MinimumWorkingSet.ToInt64(), info.MaximumWorkingSet.ToInt64())
        End Get
    End Property

    ''' <summary>
    ''' Sets the minimum and maximum working set of the cache, in bytes. Limits that Windows refuses
    ''' throw an ArgumentException with its message.
    ''' </summary>
    Public Sub SetLimits(ByVal minimum As Long, ByVal maximum As Long)
        If Not SetSystemFileCacheSize(New IntPtr(minimum), New IntPtr(maximum), 0) Then Throw New ArgumentException(New Win32Exception().Message)
    End Sub

    ''' <summary>
    ''' Flushes the cache: both sizes -1; the limits stay.
    ''' </summary>
    Public Sub Clear()
        SetSystemFileCacheSize(New IntPtr(-1), New IntPtr(-1), 0)
    End Sub
End Class
