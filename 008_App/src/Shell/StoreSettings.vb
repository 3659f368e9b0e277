' Backs the settings with a ConfigNode, reading values with GetValueAs and writing them with
' SetValue on that node. OpenSection takes the named section from the node's Document, not from
' beneath this node.
Namespace Shell
Public Class StoreSettings
    Inherits ControlBinder
    Dim _node As ConfigNode

    Public Sub New(ByVal node As ConfigNode)
        MyBase.New()

        Me._node = node
    End Sub

    Public Overrides Function OpenSection(ByVal name As String) As ControlBinder
        Return New StoreSettings(Me._node.Document.GetSection(name))
    End Function
    Public Overrides Overloads Function Read(Of T)(ByVal name As String, ByVal defaultValue As T) As T
        Return Me._node.GetValueAs(Of T)(name, defaultValue)
    End Function

    Public Overrides Overloads Sub Read(ByVal name As String, ByVal value As Object)
        Me._node.SetValue(name, value)
    End Sub

End Class
End Namespace
