''' <summary>
''' Assembly-internal, non-inheritable type registered under both the IActivatable and IOptionsPage
''' contracts.
''' </summary>
Friend NotInheritable Class ComponentHost
    Implements IActivatable, IOptionsPage

End Class
