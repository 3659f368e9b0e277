' Lets the user choose a process priority class from a drop-down of readable labels. The two
' shared arrays are parallel, so a combo box index is also an index into processPriorities. Both
' the typed Priority property and the untyped IEditableValue members convert through that shared
' position.
Imports System.ComponentModel
Imports MineLor

Partial Friend NotInheritable Class PrioritySelector
    Implements IEditableValue, IValuable(Of Diagnostics.ProcessPriorityClass)
#Region "Attributes"
    ''' <summary>
    ''' The order must match processPriorities entry for entry, since only the index links a label
    ''' to its value; here "Low" pairs with Idle.
    ''' </summary>
    Private Shared ReadOnly stringPriorities As String() = {"Real time", _
                                                            "High", _
                                                            "Above normal", _
                                                            "Normal", _
                                                            "Below normal", _
                                                            "Low"}
    Private Shared ReadOnly processPriorities As Diagnostics.ProcessPriorityClass() = {Diagnostics.ProcessPriorityClass.RealTime, _
                                                                                       Diagnostics.ProcessPriorityClass.High, _
                                                                                       Diagnostics.ProcessPriorityClass.AboveNormal, _
                                                                                       Diagnostics.ProcessPriorityClass.Normal, _
                                                                                       Diagnostics.ProcessPriorityClass.BelowNormal, _
                                                                                       Diagnostics.ProcessPriorityClass.Idle}
#End Region
#Region "Init"
    Public Sub New()
        InitializeComponent()
        CbBPriority.Items.AddRange(stringPriorities)
        ' Starts on Normal, position 3, so Priority can be read before any value is assigned.
        CbBPriority.SelectedIndex = BaseExtensions.IndexOf(processPriorities, Diagnostics.ProcessPriorityClass.Normal)
    End Sub
#End Region
    Private Property IEditableValue_Value() As Object Implements IEditableValue.Value
        Get
            ' Hands back the enum's underlying Integer, while the setter relies on an implicit
            ' conversion of the incoming object to the enum.
            Return CInt(Priority)
        End Get
        Set(ByVal value As Object)
            Priority = value
        End Set
    End Property

    Private ReadOnly Property IEditableValue_Type() As System.Type Implements IEditableValue.Type
        Get
            Return GetType(Diagnostics.ProcessPriorityClass)
        End Get
    End Property
    Public Property Priority As Diagnostics.ProcessPriorityClass Implements IValuable(Of System.Diagnostics.ProcessPriorityClass).Value
        Get
            ' Reads the selected label's position; with no selection SelectedIndex is -1, which
            ' lies outside the array.
            Return processPriorities(CbBPriority.SelectedIndex)
        End Get
        Set(ByVal value As Diagnostics.ProcessPriorityClass)
            ' For example, BelowNormal is found at position 4, so the combo box shows "Below
            ' normal".
            CbBPriority.SelectedIndex = BaseExtensions.IndexOf(processPriorities, value)
        End Set
    End Property

End Class
