Namespace c
    ''' <summary>
    ''' A date and time picker bounded by an earliest and a latest date, whose chosen value is
    ''' handed on when the user applies it.
    ''' </summary>
    Public Interface IDateRangeControl
        Property MaximumDate As Date
        Property MinimumDate As Date
        ReadOnly Property Value As Date
        Event ValueChanged As EventHandler
        Sub AddListener(ByVal listener As IChangeListener)
        Sub RemoveListener(ByVal listener As IChangeListener)
        Function ToString() As String
    End Interface
End Namespace
