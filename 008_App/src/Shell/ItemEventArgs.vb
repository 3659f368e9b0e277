Namespace Shell
    ''' <summary>
    ''' The item an ItemEventHandler or ItemHandler is told about.
    ''' </summary>
    Public Class ItemEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As Object)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As Object
    End Class
End Namespace
