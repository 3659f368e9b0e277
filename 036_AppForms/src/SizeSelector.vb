' Edits a size written as "width x height". Each side is a number, a number followed by %, or -
' when that side is switched off. Each side has a check box that enables its number box and unit
' combo. The getter builds the text from these controls, and the setter parses text back into
' them, so the two must agree on the format.
Imports System.ComponentModel
Imports MineLor
Imports System.Text

Partial Friend NotInheritable Class SizeSelector
    Implements IEditableValue, IValuable(Of String)
#Region "Init"
    Public Sub New()
        InitializeComponent()
        ' Index 0 is the plain unit and index 1 is percent, in both the getter and the setter.
        CbBWidth.SelectedIndex = 0
        CbBHeight.SelectedIndex = 0
    End Sub
#End Region
#Region "Events"
    Private Sub CBWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBWidth.CheckedChanged
        NUDWidth.Enabled = CBWidth.Checked
        CbBWidth.Enabled = CBWidth.Checked
    End Sub
    Private Sub CBHeight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBHeight.CheckedChanged
        NUDHeight.Enabled = CBHeight.Checked
        CbBHeight.Enabled = CBHeight.Checked
    End Sub
#End Region
    Private Property IEditableValue_Value() As Object Implements IEditableValue.Value
        Get
            Return Me.Value
        End Get
        Set(ByVal newValue As Object)
            Me.Value = CStr(newValue)
        End Set
    End Property
    Private ReadOnly Property IEditableValue_Type() As System.Type Implements IEditableValue.Type
        Get
            Return GetType(String)
        End Get
    End Property
    Public Shadows Property Value() As String Implements IValuable(Of System.String).Value
        Get
            ' With width 50 in percent and height switched off, the result is "50% x -".
            Dim resultBuilder As New StringBuilder
            If CBWidth.Checked Then
                resultBuilder.Append(NUDWidth.Value)
                If CbBWidth.SelectedIndex = 1 Then
                    resultBuilder.Append("%")
                End If
            Else
                resultBuilder.Append("-")
            End If
            resultBuilder.Append(" x ")
            If CBHeight.Checked Then
                resultBuilder.Append(NUDHeight.Value)
                If CbBHeight.SelectedIndex = 1 Then
                    resultBuilder.Append("%")
                End If
            Else
                resultBuilder.Append("-")
            End If
            Return resultBuilder.ToString
        End Get
        Set(ByVal value As String)
            ' Spaces are removed before splitting on x, so "50% x -" yields "50%" and "-". Text
            ' without an x leaves a single element, and values(1) is then out of range.
            Dim values = value.Replace(" ", "").Split("x"c)
            ' Setting the check box raises its CheckedChanged handler, which enables or disables
            ' the matching number box and combo.
            CBWidth.Checked = values(0) <> "-"
            If CBWidth.Checked Then
                If values(0).EndsWith("%") Then
                    CbBWidth.SelectedIndex = 1
                    ' Once the % is stripped, the string is converted implicitly to the number
                    ' box's Decimal value.
                    NUDWidth.Value = values(0).TrimEnd("%"c)
                Else
                    CbBWidth.SelectedIndex = 0
                    NUDWidth.Value = values(0).Trim
                End If
            End If
            ' A side given as - only unchecks its box; its number and unit keep their previous
            ' values.
            CBHeight.Checked = values(1) <> "-"
            If CBHeight.Checked Then
                If values(1).EndsWith("%") Then
                    CbBHeight.SelectedIndex = 1
                    NUDHeight.Value = values(1).TrimEnd("%"c)
                Else
                    CbBHeight.SelectedIndex = 0
                    NUDHeight.Value = values(1).Trim
                End If
            End If
        End Set
    End Property
End Class
