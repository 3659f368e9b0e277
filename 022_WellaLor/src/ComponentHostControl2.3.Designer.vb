<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class ComponentHostControl2
    Inherits System.Windows.Forms.UserControl

End Class
