<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PanelDesktop
    Inherits System.Windows.Forms.UserControl

End Class
