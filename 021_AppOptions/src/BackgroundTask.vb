Imports System.Threading

''' <summary>
''' Runs a piece of the form's work. With WaitForCompletion the caller waits for it: the work runs
''' on the caller's (the window's) thread while the wait dialog shows, so it touches the window's
''' lists from their own thread. Without it the work runs on a thread of its own and the caller goes
''' on.
''' </summary>
Friend NotInheritable Class BackgroundTask
    Public Delegate Sub ScanCallback(ByVal sender As Object, ByVal e As EventArgs)

    Private _work As ScanCallback

    Public Property WaitForCompletion As Boolean
    Public Property IsBackground As Boolean

    Public Sub SetWork(ByVal work As ScanCallback)
        _work = work
    End Sub

    Public Sub Run()
        If WaitForCompletion Then
            Using dialog As New ProgressDialog()
                dialog.Show()
                dialog.Refresh()
                _work(Me, EventArgs.Empty)
            End Using
        Else
            Dim worker As New Thread(Sub() _work(Me, EventArgs.Empty)) With {.IsBackground = IsBackground}
            worker.Start()
        End If
    End Sub
End Class
