''' <summary>
''' Stores two independent choices as bit flags. RBBlue and RBOffice sit in their own panel, so they
''' form a radio group separate from RBAuto and RBForce.
''' </summary>
Friend NotInheritable Class SkinSelector
    Implements c.IValueControl, c.ITypedValue(Of Integer)

    <Flags()> _
    Enum SkinOptions
        None = 0
        Force = 1
        Office = 2
    End Enum

#Region " Methods "

    Function SelectedOption() As Integer Implements c.ITypedValue(Of Integer).R

        ' An unset bit selects the other radio. Forced Office skin gives 3, and automatic with the
        ' other skin gives 0.
        Dim s As SkinOptions
        If RBForce.Checked Then s = SkinOptions.Force
        If RBOffice.Checked Then s = s Or SkinOptions.Office
        Return s

    End Function
    Sub ApplySelectedOption(ByVal v As Integer) Implements c.ITypedValue(Of Integer).Se
        Dim s As SkinOptions = CType(v, SkinOptions)
        If (s And SkinOptions.Force) <> 0 Then
            RBForce.Checked = True
        Else
            RBAuto.Checked = True
        End If
        If (s And SkinOptions.Office) <> 0 Then
            RBOffice.Checked = True
        Else
            RBBlue.Checked = True
        End If

    End Sub


#End Region

#Region " Interface Implementations "

    Private Function GetValue() As Object Implements c.IValueControl.G
        Return Me.SelectedOption
    End Function

    Private Sub SetValue(ByVal v As Object) Implements c.IValueControl.Se
        Me.ApplySelectedOption(CInt(v))
    End Sub

    Private Function ReturnType() As Type Implements c.IValueControl.ReturnType
        Return GetType(Integer)
    End Function

#End Region
End Class
