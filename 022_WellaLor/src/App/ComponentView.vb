Namespace App
Partial Friend NotInheritable Class ComponentView
    Inherits UserControl
    Implements IPolicy, c.IPanelHost

End Class
End Namespace
