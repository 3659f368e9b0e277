' Presents an integer mode of 0, 1 or 2 through a check box and two radio buttons, with the
' untyped IEditableValue members forwarding to Mode so the mapping lives in one place.
Imports MineLor
Partial Friend NotInheritable Class CloseGuardSelector
    Implements IEditableValue, IValuable(Of Integer)

    Private Property IEditableValue_Value() As Object Implements IEditableValue.Value
        Get
            Return Mode
        End Get
        Set(ByVal value As Object)
            Mode = CInt(value)
        End Set
    End Property

    Private ReadOnly Property IEditableValue_Type() As System.Type Implements IEditableValue.Type
        Get
            Return GetType(Integer)
        End Get
    End Property

    Public Property Mode() As Integer Implements MineLor.IValuable(Of System.Int32).Value
        Get
            ' An unchecked box gives 0 whatever the radios hold; a checked box gives 1 for
            ' RBIgnore and 2 otherwise.
            If CB.Checked Then
                If RBIgnore.Checked Then
                    Return 1
                Else
                    Return 2
                End If
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            ' Values outside 0 to 2 match no case and leave the controls as they are.
            Select Case value
                Case 0
                    CB.Checked = False
                Case 1
                    CB.Checked = True
                    RBIgnore.Checked = True
                Case 2
                    CB.Checked = True
                    RBConfirm.Checked = True
            End Select
        End Set
    End Property

    Private Sub CB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB.CheckedChanged
        RBConfirm.Enabled = CB.Checked
        RBIgnore.Enabled = CB.Checked
        ' Selecting RBConfirm here makes the screen agree with the 2 the getter already reports
        ' when neither radio is set.
        If CB.Checked AndAlso Not RBIgnore.Checked AndAlso Not RBConfirm.Checked Then
            RBConfirm.Checked = True
        End If
    End Sub

End Class
