''' <summary>
''' Stores two independent skin choices as bit flags in one integer. Force versus auto is bit 1, and
''' Office versus blue is bit 2. SelectedOption builds the integer from the radio buttons, and
''' ApplySelectedOption decodes it back.
''' </summary>
Friend NotInheritable Class SkinSelector
    Implements IValueSetter, c.ITypedValue(Of Integer)

    <Flags()> _
    Enum SkinOptions
        None = 0
        Force = 1
        Office = 2
    End Enum

#Region " Methods "

    Function SelectedOption() As Integer Implements c.ITypedValue(Of Integer).[Get]

        ' s starts as None, so auto with blue yields 0 and force with Office yields 3.
        Dim s As SkinOptions
        If RBForce.Checked Then s = SkinOptions.Force
        If RBOffice.Checked Then s = s Or SkinOptions.Office
        Return s

    End Function
    Sub ApplySelectedOption(ByVal v As Integer) Implements c.ITypedValue(Of Integer).[Set]
        ' Each bit is tested separately, so 2 selects auto and Office. Bits above 2 are ignored.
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

    Private ReadOnly Property GetValue() As Object Implements IValueSetter.Value
        Get
            Return Me.SelectedOption
        End Get
    End Property

    Private Sub SetValue(ByVal v As Object) Implements IValueSetter.Accept
        Me.ApplySelectedOption(CInt(v))
    End Sub

    Private Function ReturnType() As Type
        Return GetType(Integer)
    End Function

#End Region
End Class
