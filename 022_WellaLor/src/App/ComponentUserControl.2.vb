Namespace App
Partial Class ComponentUserControl
    Implements IPolicy, Global.c.IPanelHost
End Class
End Namespace
