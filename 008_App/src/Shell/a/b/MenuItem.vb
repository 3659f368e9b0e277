Namespace Shell.a.b
    ''' <summary>
    ''' The native RECT: edges, not a size.
    ''' </summary>
    Public Structure MenuItem
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer

        Public Shared Function FromRectangle(ByVal rect As Rectangle) As MenuItem
            Return New MenuItem With {.Left = rect.Left, .Top = rect.Top, .Right = rect.Right, .Bottom = rect.Bottom}
        End Function

        Public Function ToRectangle() As Rectangle
            Return Rectangle.FromLTRB(Left, Top, Right, Bottom)
        End Function
    End Structure
End Namespace
