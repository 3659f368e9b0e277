''' <summary>
''' The list view of the shell extension's tools: the suite's list view, which the designers
''' initialise as a component.
''' </summary>
Friend Class CleanupListView
    Inherits App.Controls.ColumnListView

    ''' <summary>
    ''' Draws the rows without flicker while a long list is filled.
    ''' </summary>
    Public Sub Init()
        DoubleBuffered = True
    End Sub
End Class
