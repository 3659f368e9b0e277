Namespace App.Collections
    Partial Public Class IndexedDictionary(Of TKey, TValue)
        Public ReadOnly Property Count As Integer Implements ICollection(Of KeyValuePair(Of TKey, TValue)).Count
            Get
                Return Me.keyList.Count
            End Get
        End Property

        ''' <summary>
        ''' Room for this many pairs before the lists grow by GrowthStep.
        ''' </summary>
        Public Property Capacity As Integer
            Get
                Return Me.keyList.Capacity
            End Get
            Set(ByVal value As Integer)
                Me.keyList.Capacity = value
                Me.valueList.Capacity = value
            End Set
        End Property

        Public Sub Clear() Implements ICollection(Of KeyValuePair(Of TKey, TValue)).Clear
            Me.keyList.Clear()
            Me.valueList.Clear()
        End Sub

        Public Sub CopyTo(ByVal array As KeyValuePair(Of TKey, TValue)(), ByVal arrayIndex As Integer) Implements ICollection(Of KeyValuePair(Of TKey, TValue)).CopyTo
            For i As Integer = 0 To Me.Count - 1
                array(arrayIndex + i) = Me.Item(i)
            Next
        End Sub

        ''' <summary>
        ''' The position of the pair whose key and value both match, or -1.
        ''' </summary>
        Public Function IndexOf(ByVal item As KeyValuePair(Of TKey, TValue)) As Integer Implements IList(Of KeyValuePair(Of TKey, TValue)).IndexOf
            For i As Integer = 0 To Me.Count - 1
                If Me.keyList.Owner.Equals(Me.keyList(i), item.Key) AndAlso EqualityComparer(Of TValue).Default.Equals(Me.valueList(i), item.Value) Then Return i
            Next
            Return -1
        End Function
    End Class
End Namespace
