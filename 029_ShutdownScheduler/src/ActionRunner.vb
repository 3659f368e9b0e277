''' <summary>
''' Runs a piece of work handed over as a callback, such as listing the user's processes.
''' </summary>
Friend NotInheritable Class ActionRunner
    Public Delegate Sub ActionCallback(ByVal sender As Object, ByVal e As EventArgs)

    Private _callback As ActionCallback

    Public Sub SetCallback(ByVal callback As ActionCallback)
        _callback = callback
    End Sub

    Public Sub Run()
        _callback(Me, EventArgs.Empty)
    End Sub
End Class
