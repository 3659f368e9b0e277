<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend NotInheritable Class ComponentHostControl2
    Inherits System.Windows.Forms.UserControl

    Private WithEvents cplImageList As System.Windows.Forms.ImageList
    Private WithEvents autoCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents runButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents comboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents infoLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents tabControl As MainTabControl
    Friend WithEvents generalTabPage As System.Windows.Forms.TabPage
    Friend WithEvents networkTabPage As System.Windows.Forms.TabPage
    Friend WithEvents privacyTabPage As System.Windows.Forms.TabPage
    Friend WithEvents systemTabPage As System.Windows.Forms.TabPage
    Friend WithEvents explorerTabPage As System.Windows.Forms.TabPage
    Friend WithEvents toolsTabPage As System.Windows.Forms.TabPage
    Private WithEvents cplTabPage As System.Windows.Forms.TabPage
    Private WithEvents clearButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents optionsGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents cpaCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents historyCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents searchCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents recentCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents itemList As BannerControl
    Private WithEvents statusLabel As System.Windows.Forms.Label
    Private WithEvents detailLabel As System.Windows.Forms.Label
    Private WithEvents pathBox As ContentPanel2
    Private WithEvents browseButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents historyButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents fileDialog As System.Windows.Forms.OpenFileDialog

End Class
