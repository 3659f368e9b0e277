' Edits a capture size as text of the form "width x height". Each side is a number, a number
' followed by % when its unit combo is at index 1, or - when its check box is cleared. The check
' boxes enable their number box and unit combo. GetSizeText builds the text from the controls and
' SetSizeText parses it back, so both must keep the same format. The untyped IValueSetter members
' and the String-typed ITypedValue members both route through these two methods.
Imports c
Imports System.Text

Friend NotInheritable Class CaptureSizePanel
    Inherits UserControl
    Implements IValueSetter, ITypedValue(Of String)

    Public Sub New()
        InitializeComponent()
        ' Index 0 is the unit that adds no %, so a fresh panel reads as plain numbers.
        CbBWidth.SelectedIndex = 0
        CbBHeight.SelectedIndex = 0
    End Sub

    Private Sub CBWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBWidth.CheckedChanged
        NUDWidth.Enabled = CBWidth.Checked
        CbBWidth.Enabled = CBWidth.Checked
    End Sub

    Private Sub CBHeight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBHeight.CheckedChanged
        NUDHeight.Enabled = CBHeight.Checked
        CbBHeight.Enabled = CBHeight.Checked
    End Sub

    Private ReadOnly Property _Get() As Object Implements IValueSetter.Value
        Get
            Return Me.GetSizeText()
        End Get
    End Property

    Private Sub _set(ByVal data As Object) Implements IValueSetter.Accept
        Me.SetSizeText(CType(data, String))
    End Sub

    Private Function _Get_() As System.Type
        Return GetType(String)
    End Function

    ''' <summary>
    ''' Example: width checked at 50 with its unit combo at index 1 and height unchecked gives "50%
    ''' x -".
    ''' </summary>
    Public Function GetSizeText() As String Implements ITypedValue(Of String).[Get]
        Dim sb As StringBuilder = New StringBuilder
        If CBWidth.Checked = True Then
            sb.Append(NUDWidth.Value)
            If CbBWidth.SelectedIndex = 1 Then 'if she is in percent mode
                sb.Append("%")
            End If
        Else
            sb.Append("-")
        End If
        sb.Append(" x ")
        If CBHeight.Checked = True Then
            sb.Append(NUDHeight.Value)
            If CbBHeight.SelectedIndex = 1 Then
                sb.Append("%")
            End If
        Else
            sb.Append("-")
        End If
        Return sb.ToString
    End Function

    Public Sub SetSizeText(ByVal data As String) Implements ITypedValue(Of String).[Set]

        Dim regex As String()
        ' Spaces are removed before splitting on x, so "50% x -" splits into "50%" and "-". The
        ' text must contain an x so that a second part exists.
        Dim tmp = data.Replace(" ", "")
        regex = tmp.Split(New Char() {"x"c})
        CBWidth.Checked = (regex(0) <> "-")
        If CBWidth.Checked Then
            If regex(0).EndsWith("%") Then
                CbBWidth.SelectedIndex = 1
                NUDWidth.Value = regex(0).TrimEnd(New Char() {"%"c})
            Else
                CbBWidth.SelectedIndex = 0
                NUDWidth.Value = regex(0).Trim
            End If
        End If
        CBHeight.Checked = (regex(1) <> "-")
        If CBHeight.Checked Then
            If regex(1).EndsWith("%") Then
                CbBHeight.SelectedIndex = 1
                NUDHeight.Value = regex(1).TrimEnd(New Char() {"%"c})
            Else
                CbBHeight.SelectedIndex = 0
                NUDHeight.Value = regex(1).Trim
            End If
        End If
    End Sub
End Class
