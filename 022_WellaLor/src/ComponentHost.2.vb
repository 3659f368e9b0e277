Partial Friend NotInheritable Class ComponentHost
    Implements IActivatable, IOptionsPage

End Class
