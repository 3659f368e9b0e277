Namespace App.Shell
    Partial Public NotInheritable Class DesktopWindowList
        ''' <summary>
        ''' Lists the monitors; the size spans from the smallest left and top to the largest right
        ''' and bottom.
        ''' </summary>
        Private Sub LoadScreens()
            NativeMethods.EnumDisplayMonitors(IntPtr.Zero, IntPtr.Zero, AddressOf Me.EnumCallback, IntPtr.Zero)
            Dim right, bottom As Integer
            For Each monitor As DisplayMonitor In Me.windows
                right = Math.Max(right, monitor.Bounds.Right)
                bottom = Math.Max(bottom, monitor.Bounds.Bottom)
            Next
            Me.totalSize = New Size(right - Me.left, bottom - Me.top)
        End Sub
    End Class
End Namespace
