Namespace Controls
Partial Friend Class FileSystemTimeControl
    Implements c.IDateRangeControl
    ''' <summary>
    ''' Creates a new instance
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Both bounds start as the picker's own limits, so the Earliest and Latest links work
        ' before MinimumDate or MaximumDate are set.
        _MaxDateTime = Me.DTP.MaxDate
        _MinDateTime = Me.DTP.MinDate
    End Sub


#Region " Datas "

    ' Variables

    ''' <summary>
    ''' Gets or sets the maximum date and time
    ''' </summary>
    ''' <value>The maximum date and time of the current instance</value>
    ''' <returns>The maximum date and time of the current instance</returns>
    ''' <remarks>This property sets the maximum date and time of the current instance</remarks>
    Public Property MaximumDate() As Date Implements c.IDateRangeControl.MaximumDate
        Get
            Return _MaxDateTime
        End Get
        Set(ByVal d As Date)
            ' Not checked against MinimumDate or the picker's range, and the picker's MaxDate
            ' stays as it is. An out-of-range value only shows up when Latest is clicked.
            _MaxDateTime = d
        End Set
    End Property
    Private _MaxDateTime As Date

    ''' <summary>
    ''' Gets or sets the minimum date and time
    ''' </summary>
    ''' <value>The minimum date and time of the current instance</value>
    ''' <returns>The minimum date and time of the current instance</returns>
    ''' <remarks>This property sets the minimum date and time of the current instance</remarks>
    Public Property MinimumDate() As Date Implements c.IDateRangeControl.MinimumDate
        Get
            Return _MinDateTime
        End Get
        Set(ByVal d As Date)
            _MinDateTime = d
        End Set

    End Property
    Private _MinDateTime As Date

    ''' <summary>
    ''' Gets the date and time selected by the current instance
    ''' </summary>
    ''' <returns>The date and time selected by the current instance</returns>
    ''' <remarks>This property gets the value selected by the current instance</remarks>
    Public ReadOnly Property Value() As Date Implements c.IDateRangeControl.Value
        Get
            ' Reads the picker live, so this can differ from the last value applied.
            Return Me.DTP.Value
        End Get
    End Property

#End Region

#Region " Event handlers "

    ''' <summary>
    ''' Sets the selected value to the current date and time
    ''' </summary>
    ''' <param name="sender">The sender of the event</param>
    ''' <param name="e">The argument of the event</param>
    ''' <remarks>This event handler sets the value in the <see cref="DateTimePicker"/></remarks>
    Private Sub LLNow_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LLNow.LinkClicked
        Me.DTP.Value = Date.Now
    End Sub

    ''' <summary>
    ''' Sets the selected value to <see cref="MinimumDate"/>
    ''' </summary>
    ''' <param name="sender">The sender of the event</param>
    ''' <param name="e">The argument of the event</param>
    ''' <remarks>This event handler sets the value in the <see cref="DateTimePicker"/></remarks>
    Private Sub LLEarliest_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LLEarliest.LinkClicked
        ' The DateTimePicker throws ArgumentOutOfRangeException for values outside its
        ' MinDate..MaxDate. In that case the link falls back to the picker's own earliest date.
        Try
            Me.DTP.Value = _MinDateTime
        Catch ex As ArgumentOutOfRangeException
            Me.DTP.Value = Me.DTP.MinDate
        End Try
    End Sub

    ''' <summary>
    ''' Sets the selected value to <see cref="MaximumDate"/>
    ''' </summary>
    ''' <param name="sender">The sender of the event</param>
    ''' <param name="e">The argument of the event</param>
    ''' <remarks>This event handler sets the value in the <see cref="DateTimePicker"/></remarks>
    Private Sub LLLatest_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LLLatest.LinkClicked
        Try
            ' Same fallback as Earliest, using the picker's own latest date.
            Me.DTP.Value = _MaxDateTime
        Catch ex As ArgumentOutOfRangeException
            Me.DTP.Value = Me.DTP.MaxDate
        End Try
    End Sub

    ''' <summary>
    ''' Raises <see cref="ValueChanged"/>
    ''' </summary>
    ''' <param name="sender">The sender of the event</param>
    ''' <param name="e">The argument of the event</param>
    ''' <remarks>This event handler handles the click on the apply button of the current instance</remarks>
    Private Sub BApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BApply.Click
        ' Listeners are notified only here. Editing the picker directly raises nothing, and the
        ' click's event args are passed through.
        RaiseEvent ValueChanged(Me, e)
    End Sub

    Public Event ValueChanged As EventHandler Implements c.IDateRangeControl.ValueChanged

#End Region

#Region "IDateRangeControl Members"



    Public Sub AddListener(ByVal listener As c.IChangeListener) Implements c.IDateRangeControl.AddListener
    End Sub

    Public Sub RemoveListener(ByVal listener As c.IChangeListener) Implements c.IDateRangeControl.RemoveListener
    End Sub

    ''' <summary>
    ''' Overloads, not Overrides: a caller holding this as Object or Control gets the inherited
    ''' ToString.
    ''' </summary>
    Public Overloads Function ToString() As String Implements c.IDateRangeControl.ToString
        Return "TimeAttributes.FileSystemTimeControl"
    End Function

#End Region

End Class
End Namespace
