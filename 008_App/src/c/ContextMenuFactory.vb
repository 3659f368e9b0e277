Namespace c
    ''' <summary>
    ''' Builds context menus that repeat the commands of a tool strip.
    ''' </summary>
    Public Class ContextMenuFactory
        ''' <summary>
        ''' One menu item per button of the strip (see App.Controls.ContextMenuBuilder).
        ''' </summary>
        Public Function InitMenu(ByVal strip As ToolStrip) As ContextMenuStrip
            Return New Global.App.Controls.ContextMenuBuilder().Build(strip)
        End Function
    End Class
End Namespace
