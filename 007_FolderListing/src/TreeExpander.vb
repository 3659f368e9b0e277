Imports System.Threading

''' <summary>
''' Runs a long walk over the tree, such as expanding every node, with the wait cursor showing.
''' </summary>
Friend Class TreeExpander
    Public Delegate Sub ExpandCallback(ByVal sender As Object, ByVal e As EventArgs)

    Private _callback As ExpandCallback

    ''' <summary>
    ''' True runs the walk on the calling (window) thread; False on a thread of its own, while the
    ''' window's messages keep flowing, so the walk reaches the window through Invoke.
    ''' </summary>
    Public Property RecycleNode As Boolean
    Public Property ShowWaitCursor As Boolean

    Public Sub SetCallback(ByVal callback As ExpandCallback)
        _callback = callback
    End Sub

    ''' <summary>
    ''' Returns when the walk has ended.
    ''' </summary>
    Public Sub Run()
        Dim cursor As Cursor = Cursor.Current
        If ShowWaitCursor Then Cursor.Current = Cursors.WaitCursor
        Try
            If RecycleNode Then
                _callback(Me, EventArgs.Empty)
            Else
                Dim worker As New Thread(Sub() _callback(Me, EventArgs.Empty))
                worker.Start()
                Do While worker.IsAlive
                    Application.DoEvents()
                    worker.Join(20)
                Loop
            End If
        Finally
            Cursor.Current = cursor
        End Try
    End Sub
End Class
