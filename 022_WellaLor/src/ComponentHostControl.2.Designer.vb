<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ComponentHostControl
    Inherits System.Windows.Forms.UserControl

    Private WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents ColumnZeroLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents ColumnOneLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
