''' <summary>
''' Exposes NUD's value through IValueSetter, returning it as Object and converting incoming values
''' to Decimal before storing them.
''' </summary>
Friend NotInheritable Class DelaySelector
    Implements IValueSetter

    ReadOnly Property GetValue() As Object Implements IValueSetter.Value
        Get
            Return NUD.Value
        End Get
    End Property

    ''' <summary>
    ''' CDec turns Nothing into 0 and throws InvalidCastException for text that isn't numeric.
    ''' </summary>
    Sub SetValue(ByVal v As Object) Implements IValueSetter.Accept
        ' Values outside 0 to Int32.MaxValue make NumericUpDown throw.
        NUD.Value = CDec(v)
    End Sub

    Function ReturnType() As Type
        Return GetType(Integer)
    End Function
End Class
