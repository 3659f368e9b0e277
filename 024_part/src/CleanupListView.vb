''' <summary>
''' The list view of the shell extension's tools, which the designers initialise as a component.
''' </summary>
Friend Class CleanupListView
    Inherits ListView
    Implements System.ComponentModel.ISupportInitialize

    ''' <summary>
    ''' Draws the rows without flicker while a long list is filled.
    ''' </summary>
    Public Sub Init()
        DoubleBuffered = True
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class
