Friend NotInheritable Class OpacitySelector
    Implements c.IValueControl, c.ITypedValue(Of String)

#Region " Methods "

    ''' <summary>
    ''' The two handlers trigger each other. The loop stops once a rounded value stays the same,
    ''' because no ValueChanged fires then. Alpha 128 gives 128*100/255 = 50.2, shown as 50%.
    ''' </summary>
    Private Sub Alpha_To_Opacity(ByVal sender As Object, ByVal e As EventArgs) Handles NUDAlpha.ValueChanged
        NUDOpacity.Value = Convert.ToByte((NUDAlpha.Value * 100D) / 255D)
    End Sub
    Private Sub Opacity_To_Alpha(ByVal sender As Object, ByVal e As EventArgs) Handles NUDOpacity.ValueChanged
        NUDAlpha.Value = Convert.ToByte((NUDOpacity.Value * 255D) / 100D)
    End Sub
#End Region

#Region " Interface Implementations "

    Private Function GetValue() As Object Implements c.IValueControl.G
        Return Me.OpacityText
    End Function
    Private Sub SetValue(ByVal v As Object) Implements c.IValueControl.Se
        Me.SetOpacityText(CStr(v))
    End Sub
    Private Function ReturnType() As Type Implements c.IValueControl.ReturnType
        Return GetType(String)
    End Function

    Public Function OpacityText() As String Implements c.ITypedValue(Of String).R
        ' Returns "50%" in percent mode or a bare "128" in alpha mode.
        If RBOpacity.Checked Then Return NUDOpacity.Value & "%" Else Return NUDAlpha.Value
    End Function
    Public Sub SetOpacityText(ByVal v As String) Implements c.ITypedValue(Of String).Se
        If v.EndsWith("%") Then RBOpacity.Checked = True : NUDOpacity.Value = v.TrimEnd("%"c) Else RBAlpha.Checked = True : NUDAlpha.Value = v
    End Sub

#End Region
End Class
