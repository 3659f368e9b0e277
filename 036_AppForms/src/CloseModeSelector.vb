''' <summary>
''' Turns a checkbox and two radio buttons into a close-mode integer and back: 0 when the box is
''' clear, 1 for ignore and 2 for confirm. Both the untyped IValueSetter members and the typed
''' ITypedValue members go through CloseMode and SetCloseMode, so the controls are the only state.
''' </summary>
Friend NotInheritable Class CloseModeSelector
    Implements IValueSetter, c.ITypedValue(Of Integer)

#Region " Methods "
    ''' <summary>
    ''' Keeps the radio buttons usable only while the box is checked, and makes sure a checked box
    ''' always has one choice selected.
    ''' </summary>
    Private Sub CB_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB.CheckedChanged
        RBIgnore.Enabled = CB.Checked
        RBConfirm.Enabled = CB.Checked
        If CB.Checked Then
            ' Defaults to confirm, so a freshly checked box reads back as 2, not 1.
            If Not RBIgnore.Checked AndAlso Not RBConfirm.Checked Then RBConfirm.Checked = True
        End If
    End Sub
#End Region

#Region " Interface Implementations "

    Private ReadOnly Property GetValue() As Object Implements IValueSetter.Value
        Get
            Return Me.CloseMode
        End Get
    End Property

    Private Sub SetValue(ByVal v As Object) Implements IValueSetter.Accept
        Me.SetCloseMode(CInt(v))
    End Sub

    Private Function ReturnType() As Type
        Return GetType(Integer)
    End Function
    Public Function CloseMode() As Integer Implements c.ITypedValue(Of Integer).[Get]
        If CB.Checked Then
            If RBIgnore.Checked Then
                Return 1
            Else
                ' Any checked state without ignore reads as 2, including the case where neither
                ' radio button is checked.
                Return 2
            End If
        Else
            Return 0
        End If
    End Function
    Public Sub SetCloseMode(ByVal v As Integer) Implements c.ITypedValue(Of Integer).[Set]
        ' Values outside 0 to 2 match no case and leave the controls unchanged. Checking CB first
        ' also runs CB_CheckedChanged before the radio button is set.
        Select Case CInt(v)
            Case 0
                CB.Checked = False
            Case 1
                CB.Checked = True
                RBIgnore.Checked = True
            Case 2
                CB.Checked = True
                RBConfirm.Checked = True
        End Select
    End Sub
#End Region
End Class
