' Lets the user pick a process priority class from a combo box filled from _Text, translating the
' selected index to and from a ProcessPriorityClass through the parallel _Data array. The panel
' starts on Normal. IValueSetter hands out the priority as an Integer, while ITypedValue uses the
' enum itself.
Imports c

Friend NotInheritable Class ProcessPriorityPanel
    Inherits UserControl
    Implements IValueSetter, ITypedValue(Of ProcessPriorityClass)

    ''' <summary>
    ''' Parallel to _Data: combo item i shows _Text(i) and stands for _Data(i), so both arrays must
    ''' keep the same order and length. Idle is shown as "Low".
    ''' </summary>
    Private Shared ReadOnly _Text As String() = New String() {"Real time", "High", "Above normal", "Normal", "Below normal", "Low"}
    Private Shared ReadOnly _Data As ProcessPriorityClass() = New ProcessPriorityClass() {ProcessPriorityClass.RealTime, ProcessPriorityClass.High, ProcessPriorityClass.AboveNormal, ProcessPriorityClass.Normal, ProcessPriorityClass.BelowNormal, ProcessPriorityClass.Idle}

    Public Sub New()
        InitializeComponent()
        CbBPriority.Items.AddRange(_Text)
        CbBPriority.SelectedIndex = Array.IndexOf(_Data, ProcessPriorityClass.Normal)
    End Sub

    Private ReadOnly Property _Get() As Object Implements IValueSetter.Value
        Get
            Return CInt(Me.GetPriority())
        End Get
    End Property

    Private Sub _set(ByVal data As Object) Implements IValueSetter.Accept
        Me.SetPriority(CType(data, ProcessPriorityClass))
    End Sub

    Private Function _Get_() As System.Type
        Return GetType(ProcessPriorityClass)
    End Function

    Public Function GetPriority() As ProcessPriorityClass Implements ITypedValue(Of ProcessPriorityClass).[Get]
        Return _Data(CbBPriority.SelectedIndex)
    End Function

    Public Sub SetPriority(ByVal data As ProcessPriorityClass) Implements ITypedValue(Of ProcessPriorityClass).[Set]
        CbBPriority.SelectedIndex = Array.IndexOf(_Data, data)
    End Sub
End Class
