Namespace Shell
    Partial Public NotInheritable Class ScreenLayout
        Public Shared ReadOnly Property Instance As ScreenLayout
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Lists the monitors again, after the display settings changed.
        ''' </summary>
        Public Sub Refresh()
            monitors.Clear()
            minLeft = 0
            minTop = 0
            LoadMonitors()
        End Sub

        ''' <summary>
        ''' Lists the monitors; the total size spans from the smallest left and top to the largest
        ''' right and bottom.
        ''' </summary>
        Private Sub LoadMonitors()
            NativeMethods.EnumDisplayMonitors(IntPtr.Zero, IntPtr.Zero, AddressOf MonitorEnumProc, IntPtr.Zero)
            Dim right, bottom As Integer
            For Each monitor As DisplayMonitor In monitors
                right = Math.Max(right, monitor.Bounds.Right)
                bottom = Math.Max(bottom, monitor.Bounds.Bottom)
            Next
            screenSize = New Size(right - minLeft, bottom - minTop)
        End Sub
    End Class
End Namespace
