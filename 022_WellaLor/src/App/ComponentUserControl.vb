Namespace App
Partial Friend NotInheritable Class ComponentUserControl
    Implements IPolicy, Global.c.IPanelHost

End Class
End Namespace
