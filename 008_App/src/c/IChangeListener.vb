Namespace c
    ''' <summary>
    ''' An object that an IDateRangeControl keeps as a listener.
    ''' </summary>
    Public Interface IChangeListener
    End Interface
End Namespace
