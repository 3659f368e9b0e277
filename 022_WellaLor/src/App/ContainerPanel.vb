Namespace App
Partial Friend NotInheritable Class ContainerPanel
    Implements IPolicy, Global.c.IPanelHost

End Class
End Namespace
