Namespace Shell
    Partial Public NotInheritable Class DisplayMonitor
        ''' <summary>
        ''' Reads the monitor's rectangles and primary flag from Windows.
        ''' </summary>
        Private Sub LoadInfo()
            NativeMethods.GetMonitorInfo(_handle, _details)
            _bounds = _details.Monitor.ToRectangle()
            _workingArea = _details.WorkArea.ToRectangle()
            _isPrimary = _details.IsPrimary
        End Sub
    End Class
End Namespace
