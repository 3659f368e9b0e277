Namespace App
    Partial Class ComponentView
        Implements IPolicy, c.IPanelHost

    End Class
End Namespace
