Partial Class ComponentHostControl2
    Implements IActivatable, IOptionsPage

End Class
