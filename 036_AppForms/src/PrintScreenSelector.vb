Imports System.ComponentModel
Imports MineLor
Partial Friend NotInheritable Class PrintScreenSelector
    Implements IEditableValue, IValuable(Of Integer)
    ''' <summary>
    ''' The untyped Value forwards to Mode, so both interfaces read and write the same radio
    ''' buttons; the setter converts with CInt, so a value that is not convertible throws.
    ''' </summary>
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
            ' The reported type is bg, not the Integer that Value carries.
            Return GetType(bg)
        End Get
    End Property
    ''' <summary>
    ''' Codes: 0 draws nothing, 1 draws the shell window, 2 draws the entire screen.
    ''' </summary>
    Public Property Mode() As Integer Implements MineLor.IValuable(Of System.Int32).Value
        Get
            ' The radios are tested in order 0, 1, 2; if none is checked, the getter reaches its
            ' end and returns Integer's default 0, the same as "draws nothing".
            If DrawNothingRadio.Checked Then
                Return 0
            ElseIf DrawShellRadio.Checked Then
                Return 1
            ElseIf DrawScreenRadio.Checked Then
                Return 2
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any other value leaves the current choice unchanged.
            Select Case value
                Case 0
                    DrawNothingRadio.Checked = True
                Case 1
                    DrawShellRadio.Checked = True
                Case 2
                    DrawScreenRadio.Checked = True
            End Select
        End Set
    End Property
End Class
