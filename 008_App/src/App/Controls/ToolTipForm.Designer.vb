Namespace App.Controls
Partial Class ToolTipForm
    Inherits System.Windows.Forms.Form

End Class
End Namespace
