<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeleteOnRebootForm
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ListOne = New CleanupListView
        Me.PathColumnOne = New System.Windows.Forms.ColumnHeader
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.DeleteOneButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.OkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CancelButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.AttributeCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Tabs = New RibbonTabControl
        Me.TabPageOne = New System.Windows.Forms.TabPage
        Me.TabPageTwo = New System.Windows.Forms.TabPage
        Me.OkButtonTwo = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ResetButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DeleteTwoButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ListTwo = New CleanupListView
        Me.PathColumnTwo = New System.Windows.Forms.ColumnHeader
        Me.NewNameColumn = New System.Windows.Forms.ColumnHeader
        Me.HeaderLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.LanguageHelper = New MineLor.CommonTextProvider
        Me.Tabs.SuspendLayout()
        Me.TabPageOne.SuspendLayout()
        Me.TabPageTwo.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListOne
        '
        Me.ListOne.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.PathColumnOne})
        Me.ListOne.FullRowSelect = True
        Me.ListOne.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListOne.HideSelection = False
        Me.ListOne.Location = New System.Drawing.Point(6, 3)
        Me.ListOne.Name = "LV1"
        Me.ListOne.Size = New System.Drawing.Size(574, 319)
        Me.ListOne.SmallImageList = Me.Icons
        Me.ListOne.TabIndex = 0
        Me.ListOne.UseCompatibleStateImageBehavior = False
        Me.ListOne.View = System.Windows.Forms.View.Details
        '
        'PathColumnOne
        '
        Me.PathColumnOne.Text = "Đường dẫn"
        Me.PathColumnOne.Width = 400
        '
        'Icons
        '
        Me.Icons.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.Icons.ImageSize = New System.Drawing.Size(16, 16)
        Me.Icons.TransparentColor = System.Drawing.Color.Transparent
        '
        'DeleteOneButton
        '
        Me.LanguageHelper.SetCommonText(Me.DeleteOneButton, ResourceKeys.CommonText.Delete)
        Me.DeleteOneButton.Location = New System.Drawing.Point(478, 329)
        Me.DeleteOneButton.Name = "ButDel1"
        Me.DeleteOneButton.Size = New System.Drawing.Size(100, 24)
        Me.DeleteOneButton.TabIndex = 1
        Me.DeleteOneButton.Text = "Xóa"
        Me.DeleteOneButton.Values.ExtraText = ""
        Me.DeleteOneButton.Values.Image = Nothing
        Me.DeleteOneButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.DeleteOneButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.DeleteOneButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.DeleteOneButton.Values.Text = "Xóa"
        '
        'OkButton
        '
        Me.LanguageHelper.SetCommonText(Me.OkButton, ResourceKeys.CommonText.Accept)
        Me.OkButton.Location = New System.Drawing.Point(184, 354)
        Me.OkButton.Name = "Butok1"
        Me.OkButton.Size = New System.Drawing.Size(100, 24)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Text = "Chấp nhận"
        Me.OkButton.Values.ExtraText = ""
        Me.OkButton.Values.Image = Nothing
        Me.OkButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.OkButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.OkButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.OkButton.Values.Text = "Chấp nhận"
        '
        'CancelButton
        '
        Me.LanguageHelper.SetCommonText(Me.CancelButton, ResourceKeys.CommonText.Cancel)
        Me.CancelButton.Location = New System.Drawing.Point(290, 354)
        Me.CancelButton.Name = "Butcancel"
        Me.CancelButton.Size = New System.Drawing.Size(100, 24)
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.Text = "Hủy bỏ"
        Me.CancelButton.Values.ExtraText = ""
        Me.CancelButton.Values.Image = Nothing
        Me.CancelButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.CancelButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.CancelButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.CancelButton.Values.Text = "Hủy bỏ"
        '
        'AttributeCheckBox
        '
        Me.AttributeCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AttributeCheckBox.Location = New System.Drawing.Point(6, 328)
        Me.AttributeCheckBox.Name = "CB"
        Me.AttributeCheckBox.Size = New System.Drawing.Size(278, 20)
        Me.AttributeCheckBox.TabIndex = 4
        Me.AttributeCheckBox.Text = "Bỏ các thuộc tính : ReadOnly , Hidden , System"
        Me.AttributeCheckBox.Values.ExtraText = ""
        Me.AttributeCheckBox.Values.Image = Nothing
        Me.AttributeCheckBox.Values.Text = "Bỏ các thuộc tính : ReadOnly , Hidden , System"
        '
        'Tabs
        '
        Me.Tabs.Controls.Add(Me.TabPageOne)
        Me.Tabs.Controls.Add(Me.TabPageTwo)
        Me.Tabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabs.Location = New System.Drawing.Point(0, 0)
        Me.Tabs.Name = "TC"
        Me.Tabs.SelectedIndex = 0
        Me.Tabs.Size = New System.Drawing.Size(594, 418)
        Me.Tabs.TabIndex = 5
        '
        'TabPageOne
        '
        Me.TabPageOne.Controls.Add(Me.ListOne)
        Me.TabPageOne.Controls.Add(Me.AttributeCheckBox)
        Me.TabPageOne.Controls.Add(Me.DeleteOneButton)
        Me.TabPageOne.Controls.Add(Me.CancelButton)
        Me.TabPageOne.Controls.Add(Me.OkButton)
        Me.TabPageOne.Location = New System.Drawing.Point(4, 28)
        Me.TabPageOne.Name = "TabPage1"
        Me.TabPageOne.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOne.Size = New System.Drawing.Size(586, 386)
        Me.TabPageOne.TabIndex = 0
        Me.TabPageOne.Text = "1"
        Me.TabPageOne.UseVisualStyleBackColor = True
        '
        'TabPageTwo
        '
        Me.TabPageTwo.Controls.Add(Me.OkButtonTwo)
        Me.TabPageTwo.Controls.Add(Me.ResetButton)
        Me.TabPageTwo.Controls.Add(Me.DeleteTwoButton)
        Me.TabPageTwo.Controls.Add(Me.ListTwo)
        Me.TabPageTwo.Controls.Add(Me.HeaderLabel)
        Me.TabPageTwo.Location = New System.Drawing.Point(4, 28)
        Me.TabPageTwo.Name = "TabPage2"
        Me.TabPageTwo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTwo.Size = New System.Drawing.Size(586, 386)
        Me.TabPageTwo.TabIndex = 1
        Me.TabPageTwo.Text = "2"
        Me.TabPageTwo.UseVisualStyleBackColor = True
        '
        'OkButtonTwo
        '
        Me.LanguageHelper.SetCommonText(Me.OkButtonTwo, ResourceKeys.CommonText.Accept)
        Me.OkButtonTwo.Location = New System.Drawing.Point(187, 354)
        Me.OkButtonTwo.Name = "ButOK2"
        Me.OkButtonTwo.Size = New System.Drawing.Size(100, 24)
        Me.OkButtonTwo.TabIndex = 4
        Me.OkButtonTwo.Text = "Chấp nhận"
        Me.OkButtonTwo.Values.ExtraText = ""
        Me.OkButtonTwo.Values.Image = Nothing
        Me.OkButtonTwo.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.OkButtonTwo.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.OkButtonTwo.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.OkButtonTwo.Values.Text = "Chấp nhận"
        '
        'ResetButton
        '
        Me.LanguageHelper.SetCommonText(Me.ResetButton, ResourceKeys.CommonText.DeleteAll)
        Me.ResetButton.Location = New System.Drawing.Point(350, 354)
        Me.ResetButton.Name = "ButReset"
        Me.ResetButton.Size = New System.Drawing.Size(125, 24)
        Me.ResetButton.TabIndex = 3
        Me.ResetButton.Text = "Xóa tất cả"
        Me.ResetButton.Values.ExtraText = ""
        Me.ResetButton.Values.Image = Nothing
        Me.ResetButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ResetButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ResetButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ResetButton.Values.Text = "Xóa tất cả"
        '
        'DeleteTwoButton
        '
        Me.LanguageHelper.SetCommonText(Me.DeleteTwoButton, ResourceKeys.CommonText.Delete)
        Me.DeleteTwoButton.Location = New System.Drawing.Point(81, 354)
        Me.DeleteTwoButton.Name = "ButDel2"
        Me.DeleteTwoButton.Size = New System.Drawing.Size(100, 24)
        Me.DeleteTwoButton.TabIndex = 2
        Me.DeleteTwoButton.Text = "Xóa"
        Me.DeleteTwoButton.Values.ExtraText = ""
        Me.DeleteTwoButton.Values.Image = Nothing
        Me.DeleteTwoButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.DeleteTwoButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.DeleteTwoButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.DeleteTwoButton.Values.Text = "Xóa"
        '
        'ListTwo
        '
        Me.ListTwo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.PathColumnTwo, Me.NewNameColumn})
        Me.ListTwo.FullRowSelect = True
        Me.ListTwo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListTwo.HideSelection = False
        Me.ListTwo.Location = New System.Drawing.Point(6, 41)
        Me.ListTwo.Name = "LV2"
        Me.ListTwo.Size = New System.Drawing.Size(574, 307)
        Me.ListTwo.TabIndex = 1
        Me.ListTwo.UseCompatibleStateImageBehavior = False
        Me.ListTwo.View = System.Windows.Forms.View.Details
        '
        'PathColumnTwo
        '
        Me.PathColumnTwo.Text = "Đường dẫn"
        Me.PathColumnTwo.Width = 250
        '
        'NewNameColumn
        '
        Me.NewNameColumn.Text = ""
        Me.NewNameColumn.Width = 250
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(6, 3)
        Me.HeaderLabel.Name = "Lb2"
        Me.HeaderLabel.Size = New System.Drawing.Size(442, 36)
        Me.HeaderLabel.TabIndex = 0
        Me.HeaderLabel.Text = "Đây là ~ tập tin sẽ bị xóa hoặc đổi tên trong lần khởi động tới" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Nếu bị xóa ," & _
            " cột thứ 2 sẽ trống . Nếu bị đổi tên , cột thứ 2 là tên mới của tập tin"
        Me.HeaderLabel.Values.ExtraText = ""
        Me.HeaderLabel.Values.Image = Nothing
        Me.HeaderLabel.Values.Text = "Đây là ~ tập tin sẽ bị xóa hoặc đổi tên trong lần khởi động tới" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Nếu bị xóa , cột thứ 2 sẽ trống . Nếu bị đổi tên , cột t" & _
            "hứ 2 là tên mới của tập tin"
        '
        'DeleteOnRebootForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(594, 418)
        Me.Controls.Add(Me.Tabs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "DeleteOnRebootForm"
        Me.Text = "Delete on Reboot"
        Me.Tabs.ResumeLayout(False)
        Me.TabPageOne.ResumeLayout(False)
        Me.TabPageOne.PerformLayout()
        Me.TabPageTwo.ResumeLayout(False)
        Me.TabPageTwo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListOne As CleanupListView
    Friend WithEvents DeleteOneButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend Shadows WithEvents CancelButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PathColumnOne As System.Windows.Forms.ColumnHeader
    Friend WithEvents AttributeCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Tabs As RibbonTabControl
    Friend WithEvents TabPageOne As System.Windows.Forms.TabPage
    Friend WithEvents TabPageTwo As System.Windows.Forms.TabPage
    Friend WithEvents ResetButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents DeleteTwoButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ListTwo As CleanupListView
    Friend WithEvents PathColumnTwo As System.Windows.Forms.ColumnHeader
    Friend WithEvents NewNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HeaderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OkButtonTwo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Icons As System.Windows.Forms.ImageList
    Private WithEvents LanguageHelper As MineLor.CommonTextProvider
End Class
