Imports System.ComponentModel

Namespace c.c
    ''' <summary>
    ''' Flow settings of the controls of a container (FlowTarget): whether a line breaks after a
    ''' control and how many cells it spans. It keeps the settings; with no target nothing is laid
    ''' out.
    ''' </summary>
    <ProvideProperty("FlowBreak", GetType(Control)), ProvideProperty("FlowSize", GetType(Control))> _
    Public Class GridLayout
        Inherits Component
        Implements IExtenderProvider, ISupportInitialize

        Private ReadOnly _breaks As New Dictionary(Of Control, Boolean)
        Private ReadOnly _sizes As New Dictionary(Of Control, Integer)

        Public Property AllowDragDrop As Boolean
        Public Property FlowTarget As Control
        ''' <summary>
        ''' The settings of a control that has none of its own.
        ''' </summary>
        Public Property FlowBreak As Boolean
        Public Property FlowSize As Integer = 1

        Public Function CanExtend(ByVal extendee As Object) As Boolean Implements IExtenderProvider.CanExtend
            Return TypeOf extendee Is Control
        End Function

        Public Function GetFlowBreak(ByVal control As Control) As Boolean
            Return If(_breaks.ContainsKey(control), _breaks(control), FlowBreak)
        End Function

        Public Sub SetFlowBreak(ByVal control As Control, ByVal value As Boolean)
            _breaks(control) = value
        End Sub

        Public Function GetFlowSize(ByVal control As Control) As Integer
            Return If(_sizes.ContainsKey(control), _sizes(control), FlowSize)
        End Function

        Public Sub SetFlowSize(ByVal control As Control, ByVal value As Integer)
            _sizes(control) = value
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
