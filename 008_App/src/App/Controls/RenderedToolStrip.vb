' Defines a tool strip and a drop-down that each assign a new ThemeRenderer as their renderer when
' constructed.
Namespace App.Controls
Friend NotInheritable Class RenderedToolStrip
    Inherits ToolStrip
#Region "Constructors"

    Public Sub New()
        MyBase.New()
        Renderer = New ThemeRenderer
    End Sub

#End Region
End Class
Friend NotInheritable Class RenderedToolStripDropDown
    Inherits ToolStripDropDown
    Public Sub New()
        Renderer = New ThemeRenderer
    End Sub
End Class
End Namespace
