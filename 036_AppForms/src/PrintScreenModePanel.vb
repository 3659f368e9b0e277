' Maps three radio buttons to an integer draw mode of 0, 1 or 2. The mode is exposed untyped
' through IValueSetter and as an Integer through ITypedValue, with Get and Set using the same
' numbering.
Imports c

Friend NotInheritable Class PrintScreenModePanel
    Inherits UserControl
    Implements IValueSetter, ITypedValue(Of Integer)

    Private ReadOnly Property _Get() As Object Implements IValueSetter.Value
        Get
            Return Me.GetSelectedMode()
        End Get
    End Property

    Private Sub _set(ByVal data As Object) Implements IValueSetter.Accept
        Me.SetSelectedMode(CType(data, Integer))
    End Sub

    Private Function _Get_() As System.Type
        Return GetType(Integer)
    End Function

    Public Function GetSelectedMode() As Integer Implements ITypedValue(Of Integer).[Get]
        If RBDrawNothing.Checked Then
            Return 0
        ElseIf RBDrawShell.Checked Then
            Return 1
        ElseIf RBDrawScreen.Checked Then
            Return 2
        End If
    End Function

    Public Sub SetSelectedMode(ByVal data As Integer) Implements ITypedValue(Of Integer).[Set]
        ' A value other than 0, 1 or 2 matches no case and leaves the current radio selection
        ' unchanged.
        Select Case data
            Case 0
                RBDrawNothing.Checked = True
            Case 1
                RBDrawShell.Checked = True
            Case 2
                RBDrawScreen.Checked = True
        End Select
    End Sub

End Class
