Imports System.Runtime.InteropServices

Namespace Shell.a.b
    ''' <summary>
    ''' The native MONITORINFO that GetMonitorInfo fills; Size must be set before the call.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Class MonitorDetails
        Public Size As Integer = Marshal.SizeOf(GetType(MonitorDetails))
        Public Monitor As MenuItem
        Public WorkArea As MenuItem
        Public Flags As Integer

        ''' <summary>
        ''' MONITORINFOF_PRIMARY.
        ''' </summary>
        Public ReadOnly Property IsPrimary As Boolean
            Get
                Return (Flags And 1) <> 0
            End Get
        End Property
    End Class
End Namespace
