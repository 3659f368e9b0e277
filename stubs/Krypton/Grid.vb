' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): the data grid and its column types.

''' <summary>A DataGridView (which already implements ISupportInitialize).</summary>
Public Class KryptonDataGridView
    Inherits DataGridView

    Private ReadOnly _stateCommon As New GridStateCommon()

    Public ReadOnly Property StateCommon() As GridStateCommon
        Get
            Return _stateCommon
        End Get
    End Property
End Class

''' <summary>StateCommon of the grid: only BackStyle, kept; the grid shows its BackgroundColor.</summary>
Public Class GridStateCommon
    Public Property BackStyle() As PaletteBackStyle = PaletteBackStyle.PanelClient
End Class

Public Class KryptonDataGridViewTextBoxColumn
    Inherits DataGridViewTextBoxColumn
End Class

Public Class KryptonDataGridViewCheckBoxColumn
    Inherits DataGridViewCheckBoxColumn
End Class
