''' <summary>
''' Edits one transparency value either as a 0 to 255 alpha or as a 0 to 100 percent, keeping both
''' spinners in sync. The radio buttons pick which form is read back as text: a percent gets a "%"
''' suffix and an alpha is a bare number.
''' </summary>
Friend NotInheritable Class OpacitySelector
    Implements IValueSetter, c.ITypedValue(Of String)

#Region " Methods "

    Private Sub Alpha_To_Opacity(ByVal sender As Object, ByVal e As EventArgs) Handles NUDAlpha.ValueChanged
        ' Convert.ToByte rounds to the nearest whole number, so alpha 128 gives 50.196, which
        ' becomes 50 percent.
        NUDOpacity.Value = Convert.ToByte((NUDAlpha.Value * 100D) / 255D)
    End Sub
    Private Sub Opacity_To_Alpha(ByVal sender As Object, ByVal e As EventArgs) Handles NUDOpacity.ValueChanged
        ' Writes the alpha back only when the percent no longer matches it. Without this check,
        ' alpha 129 would show 51 percent and then be reset to 130.
        If Convert.ToByte((NUDAlpha.Value * 100D) / 255D) <> NUDOpacity.Value Then NUDAlpha.Value = Convert.ToByte((NUDOpacity.Value * 255D) / 100D)
    End Sub
#End Region

#Region " Interface Implementations "

    Private ReadOnly Property GetValue() As Object Implements IValueSetter.Value
        Get
            Return Me.OpacityText
        End Get
    End Property
    Private Sub SetValue(ByVal v As Object) Implements IValueSetter.Accept
        Me.SetOpacityText(CStr(v))
    End Sub
    Private Function ReturnType() As Type
        Return GetType(String)
    End Function

    Public Function OpacityText() As String Implements c.ITypedValue(Of String).[Get]
        If RBOpacity.Checked Then Return NUDOpacity.Value & "%" Else Return NUDAlpha.Value
    End Function
    Public Sub SetOpacityText(ByVal v As String) Implements c.ITypedValue(Of String).[Set]
        ' A trailing "%" selects percent mode. The rest of the string is converted implicitly to
        ' the spinner's numeric value.
        If v.EndsWith("%") Then RBOpacity.Checked = True : NUDOpacity.Value = v.TrimEnd("%"c) Else RBAlpha.Checked = True : NUDAlpha.Value = v
    End Sub

#End Region
End Class
