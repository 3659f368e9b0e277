Partial Class ContainerPanel
    Implements IActivatable, IContainerEvents

End Class
