' Provides list and dictionary collections built on a growable array. ResizableList keeps items in
' a storage array with a separate count, grows in fixed steps and bumps a version on most changes.
' Its IndexOf matches through the overridable Owner comparer, which StringList replaces with a
' case-insensitive one. IndexedDictionary stores keys and values in two parallel ResizableLists
' made by a replaceable ListFactory2, so entries keep insertion order, can be reached by key or by
' position, and key lookups are linear scans. StringKeyDictionary plugs in a factory whose key
' list is a StringList, so its keys match regardless of case, and EnumeratorBase supplies the
' position logic both enumerators share.
Namespace App.Collections

    Partial Public Class IndexedDictionary(Of TKey, TValue)
        Implements IDictionary(Of TKey, TValue), IList(Of KeyValuePair(Of TKey, TValue))

        ''' <summary>
        ''' Delegates with capacity 0, which leaves the lists' capacity as the factory made them,
        ''' and a growth step of 10.
        ''' </summary>
        Public Sub New()
            Me.New(0, 10)
        End Sub

        ''' <summary>
        ''' Uses the capacity as the growth step too, the same way the single-argument ResizableList
        ''' constructor does.
        ''' </summary>
        Public Sub New(ByVal capacity As Integer)
            Me.New(capacity, capacity)
        End Sub

        ''' <summary>
        ''' A capacity of zero or less skips the Capacity assignment, while growStep is stored as
        ''' given.
        ''' </summary>
        Public Sub New(ByVal capacity As Integer, ByVal growStep As Integer)
            If capacity > 0 Then
                Me.Capacity = capacity
            End If
            Me.stepSize = growStep
        End Sub

        ''' <summary>
        ''' Swapping the factory rebuilds both lists from it and copies the current entries over in
        ''' order, so entries survive and only the list types change. StringKeyDictionary relies on
        ''' this to turn its keys into a case-insensitive StringList.
        ''' </summary>
        Public Property ListFactory As ListFactory2
            Get
                Return Me.factory
            End Get
            Set(ByVal value As ListFactory2)
                Me.factory = value
                Dim newKeys As ResizableList(Of TKey) = value.CreateKeys()
                ' The cast selects the IList overload of AddRange, which grows once and copies by
                ' index.
                newKeys.AddRange(DirectCast(Me.keyList, IList(Of TKey)))
                Dim newValues As ResizableList(Of TValue) = value.CreateValues()
                newValues.AddRange(DirectCast(Me.valueList, IList(Of TValue)))
                ' Both fields are replaced only after both copies are filled, so keys and values
                ' stay paired at each index.
                Me.keyList = newKeys
                Me.valueList = newValues
            End Set
        End Property

        Public Sub Add(ByVal item As KeyValuePair(Of TKey, TValue)) Implements ICollection(Of KeyValuePair(Of TKey, TValue)).Add
            Me.Add(item.Key, item.Value)
        End Sub

        Public Property GrowthStep As Integer
            Get
                Return Me.stepSize
            End Get
            Set(ByVal value As Integer)
                Me.stepSize = value
            End Set
        End Property

        ''' <summary>
        ''' Matches a whole key/value pair through IndexOf, and Remove below deletes at the position
        ''' IndexOf reports.
        ''' </summary>
        Public Function Contains(ByVal item As KeyValuePair(Of TKey, TValue)) As Boolean Implements ICollection(Of KeyValuePair(Of TKey, TValue)).Contains
            Return Me.IndexOf(item) >= 0
        End Function

        Private ReadOnly Property IsReadOnly As Boolean Implements ICollection(Of KeyValuePair(Of TKey, TValue)).IsReadOnly
            Get
                Return False
            End Get
        End Property

        Public Function Remove(ByVal item As KeyValuePair(Of TKey, TValue)) As Boolean Implements ICollection(Of KeyValuePair(Of TKey, TValue)).Remove
            Dim index As Integer = Me.IndexOf(item)
            If index >= 0 Then
                Me.RemoveAt(index)
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' Appends without checking for an existing key, so duplicate keys can be stored, and
        ''' lookups by key then reach only the first of them.
        ''' </summary>
        Public Sub Add(ByVal key As TKey, ByVal value As TValue) Implements IDictionary(Of TKey, TValue).Add
            Me.keyList.Add(key)
            Me.valueList.Add(value)
        End Sub

        Public Function ContainsKey(ByVal key As TKey) As Boolean Implements IDictionary(Of TKey, TValue).ContainsKey
            Return Me.keyList.Contains(key)
        End Function

        ''' <summary>
        ''' Looks up through the key list's IndexOf, so that list's Owner comparer decides key
        ''' equality. A missing key throws KeyNotFoundException.
        ''' </summary>
        Default Public Property Item(ByVal key As TKey) As TValue Implements IDictionary(Of TKey, TValue).Item
            Get
                Dim index As Integer = Me.keyList.IndexOf(key)
                If index < 0 Then
                    Throw New KeyNotFoundException()
                End If
                Return Me.valueList(index)
            End Get
            Set(ByVal value As TValue)
                ' The setter only replaces an existing value. A missing key throws
                ' ArgumentException rather than adding an entry.
                Dim index As Integer = Me.keyList.IndexOf(key)
                If index < 0 Then
                    Throw New ArgumentException()
                End If
                Me.valueList(index) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the live key list, not a copy. Keys and values are paired only by index, so any
        ''' change must hit both lists at the same position.
        ''' </summary>
        Private ReadOnly Property Keys As ICollection(Of TKey) Implements IDictionary(Of TKey, TValue).Keys
            Get
                Return Me.keyList
            End Get
        End Property

        ''' <summary>
        ''' Removes the first entry whose key matches and reports whether one was found.
        ''' </summary>
        Public Function RemoveKey(ByVal key As TKey) As Boolean
            Dim index As Integer = Me.keyList.IndexOf(key)
            If index >= 0 Then
                Me.RemoveAt(index)
                Return True
            End If
            Return False
        End Function

        Private Function IDictionaryRemove(ByVal key As TKey) As Boolean Implements IDictionary(Of TKey, TValue).Remove
            Return Me.RemoveKey(key)
        End Function

        ''' <summary>
        ''' Reuses the key getter and turns any exception it throws into False. On a miss, value is
        ''' left as the caller passed it.
        ''' </summary>
        Public Function TryGetValue(ByVal key As TKey, ByRef value As TValue) As Boolean Implements IDictionary(Of TKey, TValue).TryGetValue
            Try
                value = Me.Item(key)
                Return True
            Catch
            End Try
            Return False
        End Function

        Private ReadOnly Property Values As ICollection(Of TValue) Implements IDictionary(Of TKey, TValue).Values
            Get
                Return Me.valueList
            End Get
        End Property

        ''' <summary>
        ''' Enumerates by position, reading each pair through the integer Item overload.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator(Of KeyValuePair(Of TKey, TValue)) Implements IEnumerable(Of KeyValuePair(Of TKey, TValue)).GetEnumerator
            Return New IndexedDictionaryEnumerator(Me)
        End Function

        Private Function GetEnumeratorNonGeneric() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.GetEnumerator()
        End Function

        ''' <summary>
        ''' Writes key and value at the same index in both lists to keep the pairing by position.
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal item As KeyValuePair(Of TKey, TValue)) Implements IList(Of KeyValuePair(Of TKey, TValue)).Insert
            Me.keyList.Insert(index, item.Key)
            Me.valueList.Insert(index, item.Value)
        End Sub

        ''' <summary>
        ''' Gives position-based access. Setting replaces the key and value at that slot without
        ''' checking for a duplicate key.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As KeyValuePair(Of TKey, TValue) Implements IList(Of KeyValuePair(Of TKey, TValue)).Item
            Get
                Return New KeyValuePair(Of TKey, TValue)(Me.keyList(index), Me.valueList(index))
            End Get
            Set(ByVal value As KeyValuePair(Of TKey, TValue))
                Me.keyList(index) = value.Key
                Me.valueList(index) = value.Value
            End Set
        End Property

        ''' <summary>
        ''' RemoveKey and Remove(item) both end here, so the two lists shrink together.
        ''' </summary>
        Public Sub RemoveAt(ByVal index As Integer) Implements IList(Of KeyValuePair(Of TKey, TValue)).RemoveAt
            Me.keyList.RemoveAt(index)
            Me.valueList.RemoveAt(index)
        End Sub

        ''' <summary>
        ''' Walks positions 0 to Count-1, reading the dictionary's Count fresh on each MoveNext.
        ''' </summary>
        Private NotInheritable Class IndexedDictionaryEnumerator
            Inherits EnumeratorBase(Of KeyValuePair(Of TKey, TValue))

            Public Sub New(ByVal dictionary As IndexedDictionary(Of TKey, TValue))
                Me.dictionary = dictionary
            End Sub

            Public Overrides ReadOnly Property Current As KeyValuePair(Of TKey, TValue)
                Get
                    Return Me.dictionary.Item(Me.position)
                End Get
            End Property

            Public Overrides ReadOnly Property Count As Integer
                Get
                    Return Me.dictionary.Count
                End Get
            End Property

            Private dictionary As IndexedDictionary(Of TKey, TValue)
        End Class

        ''' <summary>
        ''' Creates the key and value lists. A subclass overrides one method to supply a specialized
        ''' list type, as StringKeyDictionary does for keys.
        ''' </summary>
        Public Class ListFactory2
            Public Overridable Function CreateKeys() As ResizableList(Of TKey)
                Return New ResizableList(Of TKey)()
            End Function

            Public Overridable Function CreateValues() As ResizableList(Of TValue)
                Return New ResizableList(Of TValue)()
            End Function
        End Class

        ''' <summary>
        ''' Declaration order matters here: factory must be set before keyList and valueList,
        ''' because their initializers call ListFactory, which reads it.
        ''' </summary>
        Private factory As ListFactory2 = New ListFactory2()
        Private keyList As ResizableList(Of TKey) = Me.ListFactory.CreateKeys()
        Private valueList As ResizableList(Of TValue) = Me.ListFactory.CreateValues()
        Private stepSize As Integer
    End Class

    ''' <summary>
    ''' Keeps a position that starts at -1. Subclasses supply Current and Count, and MoveNext
    ''' reports True while the advanced position is below Count.
    ''' </summary>
    Public MustInherit Class EnumeratorBase(Of T)
        Implements IEnumerator(Of T)

        Public Sub New()
            Me.position = -1
            Me.disposed = False
        End Sub

        Private ReadOnly Property CurrentObject As Object Implements IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        ''' <summary>
        ''' Example: with Count 2, successive calls move position to 0, 1 and 2 and return True,
        ''' True and False.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            Me.position += 1
            Return Me.position < Me.Count
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            Me.position = -1
        End Sub

        ''' <summary>
        ''' Only records that disposal happened; a subclass can override it to release its own
        ''' resources.
        ''' </summary>
        Protected Overridable Sub Dispose4(ByVal disposing As Boolean)
            If Not Me.disposed Then
            End If
            Me.disposed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Me.Dispose4(True)
            GC.SuppressFinalize(Me)
        End Sub

        Public MustOverride ReadOnly Property Current As T Implements IEnumerator(Of T).Current

        Public MustOverride ReadOnly Property Count As Integer

        Friend position As Integer
        Friend disposed As Boolean
    End Class

    ''' <summary>
    ''' An array-backed list in which storage may be longer than itemCount and only the first
    ''' itemCount slots hold items. version increases on Add, Clear, RemoveAt, RemoveLast,
    ''' RemoveIndices, AddRange and Sort.
    ''' </summary>
    Public Class ResizableList(Of T)
        Implements IList(Of T), IList

        Public Sub New()
            Me.storage = New T(-1) {}
            Me.growthStep = 10
        End Sub

        ''' <summary>
        ''' A positive capacity also becomes the growth step. Otherwise the step defaults to 10.
        ''' </summary>
        Public Sub New(ByVal capacity As Integer)
            Me.storage = New T(-1) {}
            If capacity > 0 Then
                Me.Capacity = capacity
                Me.growthStep = capacity
            Else
                Me.growthStep = 10
            End If
        End Sub

        ''' <summary>
        ''' Capacity is set here without a range check of its own, so a negative value throws from
        ''' the Capacity setter.
        ''' </summary>
        Public Sub New(ByVal capacity As Integer, ByVal growStep As Integer)
            Me.storage = New T(-1) {}
            Me.Capacity = capacity
            Me.growthStep = growStep
        End Sub

        ''' <summary>
        ''' Setting resizes storage to exactly value slots and keeps existing items. A value below
        ''' Count throws, and the current length does nothing.
        ''' </summary>
        Public Property Capacity As Integer
            Get
                Return Me.storage.Length
            End Get
            Set(ByVal value As Integer)
                If value < Me.itemCount Then
                    Throw New ArgumentOutOfRangeException()
                ElseIf value <> Me.storage.Length Then
                    ReDim Preserve Me.storage(value - 1)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Grows from the current length in whole growth steps until itemCount fits. Example:
        ''' length 10, step 10 and itemCount 23 give 20 and then 30, so Capacity becomes 30. Callers
        ''' raise itemCount first, and the step must be positive for the loop to end.
        ''' </summary>
        Private Sub EnsureCapacity()
            Dim size As Integer = Me.storage.Length
            Do While Me.itemCount > size
                size += Me.growthStep
            Loop
            Me.Capacity = size
        End Sub

        ''' <summary>
        ''' Raises the count before growing, so EnsureCapacity sees the size needed including the
        ''' new item.
        ''' </summary>
        Public Overridable Sub Add(ByVal item As T) Implements ICollection(Of T).Add
            Me.itemCount += 1
            If Me.itemCount > Me.storage.Length Then
                Me.EnsureCapacity()
            End If
            Me.storage(Me.itemCount - 1) = item
            Me.version += 1
        End Sub

        ''' <summary>
        ''' Clears the used slots so the array holds no references to removed items. The capacity is
        ''' kept.
        ''' </summary>
        Public Overridable Sub Clear() Implements ICollection(Of T).Clear, IList.Clear
            For i As Integer = 0 To Me.itemCount - 1
                Me.storage(i) = Nothing
            Next
            Me.itemCount = 0
            Me.version += 1
        End Sub

        Public Overridable Function Contains(ByVal item As T) As Boolean Implements ICollection(Of T).Contains
            Return Me.IndexOf(item) >= 0
        End Function

        ''' <summary>
        ''' Throws when the items don't fit after arrayIndex. With array length 5 and Count 3,
        ''' arrayIndex 2 passes and 3 throws.
        ''' </summary>
        Public Sub CopyTo(ByVal array As T(), ByVal arrayIndex As Integer) Implements ICollection(Of T).CopyTo
            If arrayIndex > array.Length - Me.itemCount Then
                Throw New ArgumentOutOfRangeException()
            End If
            For i As Integer = 0 To Me.itemCount - 1
                array(arrayIndex + i) = Me.storage(i)
            Next
        End Sub

        Public ReadOnly Property Count As Integer Implements ICollection(Of T).Count, ICollection.Count
            Get
                Return Me.itemCount
            End Get
        End Property

        Public ReadOnly Property IsReadOnly As Boolean Implements ICollection(Of T).IsReadOnly, IList.IsReadOnly
            Get
                Return False
            End Get
        End Property

        Public Overridable Function Remove(ByVal item As T) As Boolean Implements ICollection(Of T).Remove
            Dim index As Integer = Me.IndexOf(item)
            If index >= 0 Then
                Me.RemoveAt(index)
                Return True
            End If
            Return False
        End Function

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return New ResizableListEnumerator(Me)
        End Function

        Private Function GetEnumeratorNonGeneric() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.GetEnumerator()
        End Function

        ''' <summary>
        ''' Scans the used slots linearly with the Owner comparer, so a subclass that overrides
        ''' Owner changes how IndexOf, Contains and Remove match.
        ''' </summary>
        Public Overridable Function IndexOf(ByVal item As T) As Integer Implements IList(Of T).IndexOf
            For i As Integer = 0 To Me.itemCount - 1
                If Me.Owner.Equals(Me.storage(i), item) Then
                    Return i
                End If
            Next
            Return -1
        End Function

        ''' <summary>
        ''' Shifts items from the end down to index one slot right, then writes the item. Example:
        ''' [a,b,c] with x at index 1 becomes [a,x,b,c]. An index equal to Count appends.
        ''' </summary>
        Public Overridable Sub Insert(ByVal index As Integer, ByVal item As T) Implements IList(Of T).Insert
            Me.itemCount += 1
            If Me.itemCount > Me.storage.Length Then
                Me.EnsureCapacity()
            End If
            For i As Integer = Me.itemCount - 1 To index + 1 Step -1
                Me.storage(i) = Me.storage(i - 1)
            Next
            Me.storage(index) = item
        End Sub

        ''' <summary>
        ''' Indexes storage directly, so the array length rather than Count bounds the index.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As T Implements IList(Of T).Item
            Get
                Return Me.storage(index)
            End Get
            Set(ByVal value As T)
                Me.storage(index) = value
            End Set
        End Property

        ''' <summary>
        ''' Shifts later items left and clears the freed last slot so it holds no stale reference.
        ''' </summary>
        Public Overridable Sub RemoveAt(ByVal index As Integer) Implements IList(Of T).RemoveAt, IList.RemoveAt
            Me.itemCount -= 1
            For i As Integer = index To Me.itemCount - 1
                Me.storage(i) = Me.storage(i + 1)
            Next
            Me.storage(Me.itemCount) = Nothing
            Me.version += 1
        End Sub

        ''' <summary>
        ''' Drops the last item and clears its slot. The list must not be empty.
        ''' </summary>
        Public Sub RemoveLast()
            Me.itemCount -= 1
            Me.storage(Me.itemCount) = Nothing
            Me.version += 1
        End Sub

        ''' <summary>
        ''' Builds a new array of the same capacity holding each item whose position is not listed.
        ''' indices must be ascending, distinct and below Count, because the copy cursor i only
        ''' moves forward. Example: [a,b,c,d,e] with {1,3} copies a, skips b, copies c, skips d, and
        ''' the tail loop copies e, giving [a,c,e].
        ''' </summary>
        Public Sub RemoveIndices(ByVal indices As ICollection(Of Integer))
            Dim i As Integer
            Dim kept As T() = New T(Me.Capacity - 1) {}
            Dim keptCount As Integer
            Dim index As Integer
            For Each index In indices
                ' i carries over from the previous pass, so each pass copies the run between two
                ' removed positions.
                For i = i To index - 1
                    kept(keptCount) = Me.storage(i)
                    keptCount += 1
                Next
                i = index + 1
            Next
            For i = i To Me.itemCount - 1
                kept(keptCount) = Me.storage(i)
                keptCount += 1
            Next
            Me.storage = kept
            Me.itemCount = keptCount
            Me.version += 1
        End Sub

        ''' <summary>
        ''' Supplies the equality comparer IndexOf uses. The default is EqualityComparer(Of
        ''' T).Default.
        ''' </summary>
        Public Overridable ReadOnly Property Owner As EqualityComparer(Of T)
            Get
                Return EqualityComparer(Of T).Default
            End Get
        End Property

        ''' <summary>
        ''' Grows once for the whole batch, then copies by offset from the old count.
        ''' </summary>
        Public Sub AddRange(ByVal items As T())
            Dim start As Integer = Me.itemCount
            Me.itemCount += items.Length
            If Me.itemCount > Me.storage.Length Then
                Me.EnsureCapacity()
            End If
            For i As Integer = start To Me.itemCount - 1
                Me.storage(i) = items(i - start)
            Next
            Me.version += 1
        End Sub

        Public Sub AddRange(ByVal items As IList(Of T))
            Dim start As Integer = Me.itemCount
            Me.itemCount += items.Count
            If Me.itemCount > Me.storage.Length Then
                Me.EnsureCapacity()
            End If
            For i As Integer = start To Me.itemCount - 1
                Me.storage(i) = items(i - start)
            Next
            Me.version += 1
        End Sub

        ''' <summary>
        ''' Adds one item at a time, because a general enumerable gives no count up front.
        ''' </summary>
        Public Sub AddRange(ByVal items As IEnumerable(Of T))
            Dim item As T
            For Each item In items
                Me.Add(item)
            Next
        End Sub

        ''' <summary>
        ''' Returns a copy sized to Count, so an empty list gives an empty array.
        ''' </summary>
        Public Function ToArray() As T()
            Dim result As T() = New T(Me.itemCount - 1) {}
            Array.Copy(Me.storage, result, Me.itemCount)
            Return result
        End Function

        ''' <summary>
        ''' Returns the backing array itself, including unused slots past Count. Writes to it change
        ''' the list.
        ''' </summary>
        Public ReadOnly Property InnerArray As T()
            Get
                Return Me.storage
            End Get
        End Property

        ''' <summary>
        ''' Sorts only the used range, so unused slots past Count are not mixed in.
        ''' </summary>
        Public Sub Sort()
            Array.Sort(Of T)(Me.storage, 0, Me.itemCount)
            Me.version += 1
        End Sub

        Public Sub Sort(ByVal comparer As IComparer(Of T))
            Array.Sort(Of T)(Me.storage, 0, Me.Count, comparer)
            Me.version += 1
        End Sub

        Public Sub Sort(ByVal comparison As Comparison(Of T))
            Array.Sort(Of T)(Me.storage, 0, Me.itemCount, Comparer(Of T).Create(comparison))
            Me.version += 1
        End Sub

        ''' <summary>
        ''' Removes the first equal item, then inserts at index, counted after the removal. If no
        ''' equal item exists, nothing is removed and the item is still inserted.
        ''' </summary>
        Public Sub MoveTo(ByVal item As T, ByVal index As Integer)
            Me.Remove(item)
            Me.Insert(index, item)
        End Sub

        ''' <summary>
        ''' toIndex counts positions after the removal. Example: [a,b,c,d] with Move(0,2) becomes
        ''' [b,c,a,d].
        ''' </summary>
        Public Sub Move(ByVal fromIndex As Integer, ByVal toIndex As Integer)
            Dim item As T = Me.storage(fromIndex)
            Me.RemoveAt(fromIndex)
            Me.Insert(toIndex, item)
        End Sub

        ''' <summary>
        ''' Uses the same room check as CopyTo but writes through SetValue, so any array type is
        ''' accepted, and an element type that doesn't fit throws from SetValue.
        ''' </summary>
        Public Sub CopyTo2(ByVal array As Array, ByVal arrayIndex As Integer) Implements ICollection.CopyTo
            If arrayIndex > array.Length - Me.itemCount Then
                Throw New ArgumentOutOfRangeException()
            End If
            For i As Integer = 0 To Me.itemCount - 1
                array.SetValue(Me.storage(i), arrayIndex + i)
            Next
        End Sub

        Private ReadOnly Property IsSynchronized As Boolean Implements ICollection.IsSynchronized
            Get
                Return False
            End Get
        End Property

        Private ReadOnly Property SyncRoot As Object Implements ICollection.SyncRoot
            Get
                Return Me.storage.SyncRoot
            End Get
        End Property

        ''' <summary>
        ''' Returns the new item's index, which is the last position.
        ''' </summary>
        Private Function ListAdd(ByVal value As Object) As Integer Implements IList.Add
            Me.Add(DirectCast(value, T))
            Return Me.itemCount - 1
        End Function

        Private Function ListContains(ByVal value As Object) As Boolean Implements IList.Contains
            Return Me.Contains(DirectCast(value, T))
        End Function

        Public Function IndexOf2(ByVal value As Object) As Integer Implements IList.IndexOf
            Return Me.IndexOf(DirectCast(value, T))
        End Function

        Public Sub Insert2(ByVal index As Integer, ByVal value As Object) Implements IList.Insert
            Me.Insert(index, DirectCast(value, T))
        End Sub

        Private ReadOnly Property IsFixedSize As Boolean Implements IList.IsFixedSize
            Get
                Return False
            End Get
        End Property

        Private Property ListItem(ByVal index As Integer) As Object Implements IList.Item
            Get
                Return Me.Item(index)
            End Get
            Set(ByVal value As Object)
                Me.Item(index) = DirectCast(value, T)
            End Set
        End Property

        Public Sub Remove2(ByVal value As Object) Implements IList.Remove
            Me.Remove(DirectCast(value, T))
        End Sub

        Private NotInheritable Class ResizableListEnumerator
            Inherits EnumeratorBase(Of T)

            Public Sub New(ByVal list As ResizableList(Of T))
                Me.list = list
                Me.startVersion = list.version
            End Sub

            Public Overrides ReadOnly Property Current As T
                Get
                    Return Me.list(Me.position)
                End Get
            End Property

            Public Overrides ReadOnly Property Count As Integer
                Get
                    Return Me.list.Count
                End Get
            End Property

            Private list As ResizableList(Of T)
            Private startVersion As Integer
        End Class

        Friend storage As T()
        Friend itemCount As Integer
        Friend growthStep As Integer
        Friend version As Integer
    End Class

    ''' <summary>
    ''' The constructor swaps in a factory whose key list is a StringList, so key lookups ignore
    ''' case under the current culture.
    ''' </summary>
    Public NotInheritable Class StringKeyDictionary(Of TValue)
        Inherits IndexedDictionary(Of String, TValue)

        Public Sub New()
            Me.ListFactory = New StringKeyListFactory()
        End Sub

        Protected Class StringKeyListFactory
            Inherits IndexedDictionary(Of String, TValue).ListFactory2

            Public Overrides Function CreateKeys() As ResizableList(Of String)
                Return New StringList()
            End Function
        End Class
    End Class

    ''' <summary>
    ''' Uses one shared case-insensitive comparer, created once in the shared constructor, as its
    ''' Owner.
    ''' </summary>
    Public NotInheritable Class StringList
        Inherits ResizableList(Of String)

        Shared Sub New()
            StringList.comparer = New CaseInsensitiveComparer()
        End Sub

        Public Overrides ReadOnly Property Owner As EqualityComparer(Of String)
            Get
                Return StringList.comparer
            End Get
        End Property

        Friend Shared comparer As CaseInsensitiveComparer

        Public NotInheritable Class CaseInsensitiveComparer
            Inherits EqualityComparer(Of String)

            Public Overloads Overrides Function Equals(ByVal x As String, ByVal y As String) As Boolean
                Return String.Compare(x, y, StringComparison.CurrentCultureIgnoreCase) = 0
            End Function

            ''' <summary>
            ''' Hashes with the same current-culture ignore-case rule as Equals, so strings that
            ''' Equals treats as equal get equal hashes. Nothing hashes to 0.
            ''' </summary>
            Public Overloads Overrides Function GetHashCode(ByVal obj As String) As Integer
                If obj Is Nothing Then
                    Return 0
                End If
                Return StringComparer.CurrentCultureIgnoreCase.GetHashCode(obj)
            End Function
        End Class
    End Class

End Namespace
