Partial Friend NotInheritable Class DesktopPanel
    Inherits UserControl
    Implements IActivatable
    Implements IOptionsPage

End Class
