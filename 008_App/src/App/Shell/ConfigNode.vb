Namespace App.Shell
    Partial Public NotInheritable Class ConfigNode
        Public Sub New()
            Me.childNodes = New NodeCollection(Me)
        End Sub

        Public Property Name As String

        Public ReadOnly Property Nodes As NodeCollection
            Get
                Return Me.childNodes
            End Get
        End Property

        Public ReadOnly Property Settings As New SettingCollection

        Friend parentNode As ConfigNode
        Private ReadOnly childNodes As NodeCollection

        Partial Public NotInheritable Class NodeCollection
            ''' <summary>
            ''' Names match case-insensitively under the current culture, as Add checks them.
            ''' </summary>
            Public Function IndexOfName(ByVal name As String) As Integer
                For i As Integer = 0 To Me.Count - 1
                    If String.Compare(Me(i).Name, name, StringComparison.CurrentCultureIgnoreCase) = 0 Then Return i
                Next
                Return -1
            End Function

            Public Function FindByName(ByVal name As String) As ConfigNode
                Dim index As Integer = Me.IndexOfName(name)
                If index < 0 Then Return Nothing
                Return Me(index)
            End Function
        End Class
    End Class
End Namespace
