''' <summary>
''' Marks places of an array, then takes the marked items out of it.
''' </summary>
Friend NotInheritable Class ItemSelection
    Private ReadOnly marked As Boolean()
    Private count As Integer

    Public Sub New(ByVal length As Integer)
        ReDim marked(length - 1)
    End Sub

    ''' <summary>
    ''' Marks the place.
    ''' </summary>
    Public Sub a(ByVal index As Integer)
        If Not marked(index) Then count += 1
        marked(index) = True
    End Sub

    ''' <summary>
    ''' The number of marked places.
    ''' </summary>
    Public Function a() As Integer
        Return count
    End Function

    ''' <summary>
    ''' The items at the places not marked, in their order.
    ''' </summary>
    Public Function a(Of T)(ByVal items As T()) As T()
        Return items.Where(Function(item, index) Not marked(index)).ToArray()
    End Function
End Class
