Namespace App.Controls
    ''' <summary>
    ''' The suite's list view.
    ''' </summary>
    Public Class ColumnListView
        Inherits ListView

        ''' <summary>
        ''' The suite's look for its lists: drawn without flicker, whole rows selected.
        ''' </summary>
        Public Sub InitializeStyle()
            DoubleBuffered = True
            FullRowSelect = True
        End Sub
    End Class
End Namespace
