<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContainerPanel
    Inherits System.Windows.Forms.UserControl

End Class
