Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DesktopPanel
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents CustomIconCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents HideIconCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents HideIconHeaderCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CustomNameCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents DefaultPositionCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents CantDeleteCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents CantRenameCol As System.Windows.Forms.ColumnHeader
    Friend WithEvents DesktopKindDesktop As KryptonCheckBox
    Friend WithEvents DesktopKindMyComputer As KryptonCheckBox
    Friend WithEvents DesktopKindNetwork As KryptonCheckBox
    Friend WithEvents DesktopKindRecycleBin As KryptonCheckBox
    Friend WithEvents DesktopKindIE As KryptonCheckBox
    Friend WithEvents ColorPanel As DwmColorPanel
    Friend WithEvents DeleteFilesTimeLbl As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents EnableButton As KryptonButton
    Friend WithEvents DisableButton As KryptonButton
    Friend WithEvents SidePanel As ContentPanel2
    Friend WithEvents Banner As BannerControl
    Friend WithEvents TabControl2 As MainTabControl
    Friend WithEvents GeneralPage As System.Windows.Forms.TabPage
    Friend WithEvents DesktopIcon As System.Windows.Forms.TabPage
    Friend WithEvents RecycleBin As System.Windows.Forms.TabPage
    Friend WithEvents WebView As System.Windows.Forms.TabPage
    Friend WithEvents StartMenu As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Content As ContentPanel

    Friend WithEvents GroupAList As System.Windows.Forms.ListView
    Friend WithEvents GroupBList As System.Windows.Forms.ListView
    Friend WithEvents GroupCList As System.Windows.Forms.ListView
    Friend WithEvents GroupDList As System.Windows.Forms.ListView
    Friend WithEvents NamespaceList As System.Windows.Forms.ListView
    Friend WithEvents ControlPanelList As System.Windows.Forms.ListView
    Friend WithEvents FolderList As System.Windows.Forms.ListView
    Friend WithEvents IconImages As System.Windows.Forms.ImageList
    Friend WithEvents FolderImages As System.Windows.Forms.ImageList
    Friend WithEvents KryptonCheckBox1 As KryptonCheckBox
    Friend WithEvents KryptonCheckBox2 As KryptonCheckBox
    Friend WithEvents KryptonCheckBox3 As KryptonCheckBox
    Friend WithEvents KryptonCheckBox4 As KryptonCheckBox
    Friend WithEvents KryptonCheckBox5 As KryptonCheckBox
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents KryptonButton1 As KryptonButton
    Friend WithEvents KryptonButton2 As KryptonButton
    Friend WithEvents KryptonButton3 As KryptonButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As MainTabControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
