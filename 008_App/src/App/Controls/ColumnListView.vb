Namespace App.Controls
    ''' <summary>
    ''' The suite's list view.
    ''' </summary>
    Public Class ColumnListView
        Inherits ListView
        Implements System.ComponentModel.ISupportInitialize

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

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
