Imports System.Runtime.InteropServices

''' <summary>
''' The machine's memory figures in bytes, as the system reports them (psapi GetPerformanceInfo):
''' physical memory, the commit limit that the page file adds to, and the system file cache.
''' </summary>
Friend Class MemoryStatus
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure PerformanceInformation
        Public Size As Integer
        Public CommitTotal As IntPtr
        Public CommitLimit As IntPtr
        Public CommitPeak As IntPtr
        Public PhysicalTotal As IntPtr
        Public PhysicalAvailable As IntPtr
        Public SystemCache As IntPtr
        Public KernelTotal As IntPtr
        Public KernelPaged As IntPtr
        Public KernelNonpaged As IntPtr
        Public PageSize As IntPtr
        Public HandleCount As Integer
        Public ProcessCount As Integer
        Public ThreadCount As Integer
    End Structure

    Private Declare Function GetPerformanceInfo Lib "psapi" (ByRef info As PerformanceInformation, ByVal size As Integer) As Boolean

    Private _info As PerformanceInformation

    ''' <summary>
    ''' Reads the figures again.
    ''' </summary>
    Public Sub Update()
        _info.Size = Marshal.SizeOf(GetType(PerformanceInformation))
        GetPerformanceInfo(_info, _info.Size)
    End Sub

    ''' <summary>
    ''' The system counts in pages; for example, 262144 pages of 4096 bytes are 1 GB.
    ''' </summary>
    Private Function Bytes(ByVal pages As IntPtr) As Long
        Return pages.ToInt64() * _info.PageSize.ToInt64()
    End Function

    Public ReadOnly Property PhysicalTotal As Long
        Get
            Return Bytes(_info.PhysicalTotal)
        End Get
    End Property

    Public ReadOnly Property PhysicalAvailable As Long
        Get
            Return Bytes(_info.PhysicalAvailable)
        End Get
    End Property

    Public ReadOnly Property SystemCache As Long
        Get
            Return Bytes(_info.SystemCache)
        End Get
    End Property

    ''' <summary>
    ''' Physical memory plus the page file: what programs may commit in all.
    ''' </summary>
    Public ReadOnly Property PagedTotal As Long
        Get
            Return Bytes(_info.CommitLimit)
        End Get
    End Property

    Public ReadOnly Property PagedAvailable As Long
        Get
            Return Bytes(_info.CommitLimit) - Bytes(_info.CommitTotal)
        End Get
    End Property
End Class
