' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): KryptonPanel.
Imports System.ComponentModel

Public Class KryptonPanel
    Inherits Panel
    Implements ISupportInitialize

    Private _panelBackStyle As PaletteBackStyle = PaletteBackStyle.PanelClient

    ''' <summary>Kept only; the panel shows its BackColor.</summary>
    Public Property PanelBackStyle() As PaletteBackStyle
        Get
            Return _panelBackStyle
        End Get
        Set(ByVal value As PaletteBackStyle)
            _panelBackStyle = value
        End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class
