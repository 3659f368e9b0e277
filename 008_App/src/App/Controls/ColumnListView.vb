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

        ''' <summary>
        ''' Headers that can be clicked, for lists sorted by their columns.
        ''' </summary>
        Public Sub InitializeHeader()
            HeaderStyle = ColumnHeaderStyle.Clickable
        End Sub
    End Class
End Namespace
