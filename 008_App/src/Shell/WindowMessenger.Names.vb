Namespace Shell
    Partial Public MustInherit Class WindowMessenger
        ''' <summary>
        ''' The name the window message is registered under, with "Message" added.
        ''' </summary>
        Protected MustOverride ReadOnly Property PostName As String

        ''' <summary>
        ''' Frees what a subclass holds; runs once, on the first Dispose.
        ''' </summary>
        Protected Overridable Sub FreeResources()
        End Sub
    End Class
End Namespace
