<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend NotInheritable Class ContainerPanel
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents GeneralTab As System.Windows.Forms.TabPage
    Friend WithEvents AdvancedTab As System.Windows.Forms.TabPage
    Friend WithEvents StartupTab As System.Windows.Forms.TabPage
    Friend WithEvents PolicyTab As System.Windows.Forms.TabPage
    Private WithEvents CplTab As System.Windows.Forms.TabPage
    Private WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Private WithEvents FirstCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents SecondCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ThirdCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents FourthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ProgressIndicator As Global.ProgressIndicator
    Private WithEvents StatusLabel As System.Windows.Forms.Label
    Private WithEvents DescriptionLabel As System.Windows.Forms.Label
    Private WithEvents ToolbarControl As Global.ToolbarControl
    Private WithEvents BrowseButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ApplyButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog

End Class
