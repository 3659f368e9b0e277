Friend NotInheritable Class DelaySelector
    Implements c.IValueControl

    Function GetValue() As Object Implements c.IValueControl.G
        Return NUD.Value
    End Function

    Sub SetValue(ByVal v As Object) Implements c.IValueControl.Se
        ' Values outside 0 to Int32.MaxValue make NumericUpDown throw.
        NUD.Value = CDec(v)
    End Sub

    Function ReturnType() As Type Implements c.IValueControl.ReturnType
        Return GetType(Integer)
    End Function
End Class
