Imports ComponentFactory.Krypton.Toolkit
Imports c.c

Namespace App
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class ComponentView
        Inherits System.Windows.Forms.UserControl

        Private WithEvents nameHeader As System.Windows.Forms.ColumnHeader
        Private WithEvents typeHeader As System.Windows.Forms.ColumnHeader
        Private WithEvents sizeHeader As System.Windows.Forms.ColumnHeader
        Private WithEvents separator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents dateHeader As System.Windows.Forms.ColumnHeader
        Private WithEvents pathHeader As System.Windows.Forms.ColumnHeader
        Private WithEvents stateHeader As System.Windows.Forms.ColumnHeader
        Private WithEvents countHeader As System.Windows.Forms.ColumnHeader
        Private WithEvents systemIconsCheck As KryptonCheckBox
        Private WithEvents networkCheck As KryptonCheckBox
        Private WithEvents controlPanelCheck As KryptonCheckBox
        Private WithEvents recycleCheck As KryptonCheckBox
        Private WithEvents documentsCheck As KryptonCheckBox
        Private WithEvents viewHost As ColorPanel
        Private WithEvents statusLabel As System.Windows.Forms.Label
        Private WithEvents scaleSpinner As System.Windows.Forms.NumericUpDown
        Private WithEvents widthSpinner As System.Windows.Forms.NumericUpDown
        Private WithEvents heightSpinner As System.Windows.Forms.NumericUpDown
        Private WithEvents spacingSpinner As System.Windows.Forms.NumericUpDown
        Private WithEvents applyButton As KryptonButton
        Private WithEvents resetButton As KryptonButton
        Private WithEvents listHost As ActionPanel
        Private WithEvents itemHost As ContainerPanel
        Private WithEvents tabControl As PolicyTabControl
        Private WithEvents generalTab As System.Windows.Forms.TabPage
        Private WithEvents desktopTab As System.Windows.Forms.TabPage
        Private WithEvents explorerTab As System.Windows.Forms.TabPage
        Private WithEvents controlTab As System.Windows.Forms.TabPage
        Private WithEvents folderTab As System.Windows.Forms.TabPage
        Private WithEvents refreshButton As System.Windows.Forms.ToolStripButton
        Private WithEvents toolbarPanel As ShellItemEditor
    End Class
End Namespace
