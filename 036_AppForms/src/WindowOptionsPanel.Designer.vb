Imports ComponentFactory.Krypton.Toolkit


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WindowOptionsPanel
    Inherits UserControl

    'UserControl 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.EnableTitleCheck = New KryptonCheckBox
        Me.EnableMenuCheck = New KryptonCheckBox
        Me.LbText = New KryptonLabel
        Me.TextBox = New KryptonTextBox
        Me.LbIcon = New KryptonLabel
        Me.ButIcon = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.IconSelector = New SelectIcon
        Me.CColor = New ActionComponent
        Me.SuspendLayout()
        '
        'EnableTitleCheck
        '
        Me.EnableTitleCheck.Location = New System.Drawing.Point(4, 3)
        Me.EnableTitleCheck.Name = "CBButton"
        Me.EnableTitleCheck.Size = New System.Drawing.Size(127, 20)
        Me.EnableTitleCheck.TabIndex = 4
        Me.EnableTitleCheck.Text = "Enable Title button"
        Me.EnableTitleCheck.Values.ExtraText = ""
        Me.EnableTitleCheck.Values.Image = Nothing
        Me.EnableTitleCheck.Values.Text = "Enable Title button"
        '
        'EnableMenuCheck
        '
        Me.EnableMenuCheck.Location = New System.Drawing.Point(4, 26)
        Me.EnableMenuCheck.Name = "CBMenu"
        Me.EnableMenuCheck.Size = New System.Drawing.Size(143, 20)
        Me.EnableMenuCheck.TabIndex = 5
        Me.EnableMenuCheck.Text = "Enable Window menu"
        Me.EnableMenuCheck.Values.ExtraText = ""
        Me.EnableMenuCheck.Values.Image = Nothing
        Me.EnableMenuCheck.Values.Text = "Enable Window menu"
        '
        'LbText
        '
        Me.LbText.Location = New System.Drawing.Point(4, 61)
        Me.LbText.Name = "LbText"
        Me.LbText.Size = New System.Drawing.Size(33, 20)
        Me.LbText.TabIndex = 23
        Me.LbText.Text = "Text"
        Me.LbText.Values.ExtraText = ""
        Me.LbText.Values.Image = Nothing
        Me.LbText.Values.Text = "Text"
        '
        'TextBox
        '
        Me.TextBox.Location = New System.Drawing.Point(48, 61)
        Me.TextBox.Name = "TBText"
        Me.TextBox.Size = New System.Drawing.Size(200, 20)
        Me.TextBox.TabIndex = 24
        '
        'LbIcon
        '
        Me.LbIcon.Location = New System.Drawing.Point(3, 90)
        Me.LbIcon.Name = "LbIcon"
        Me.LbIcon.Size = New System.Drawing.Size(34, 20)
        Me.LbIcon.TabIndex = 25
        Me.LbIcon.Text = "Icon"
        Me.LbIcon.Values.ExtraText = ""
        Me.LbIcon.Values.Image = Nothing
        Me.LbIcon.Values.Text = "Icon"
        '
        'ButIcon
        '
        Me.CColor.SetCommonText(Me.ButIcon, UiResources.CommonText.Browse)
        Me.CColor.SetShowText(Me.ButIcon, False)
        Me.ButIcon.Location = New System.Drawing.Point(70, 88)
        Me.ButIcon.Name = "ButIcon"
        Me.ButIcon.Size = New System.Drawing.Size(25, 24)
        Me.ButIcon.TabIndex = 27
        Me.ButIcon.Values.ExtraText = ""
        Me.ButIcon.Values.Image = Nothing
        Me.ButIcon.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButIcon.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButIcon.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButIcon.Values.Text = ""
        '
        'IconSelector
        '
        Me.IconSelector.Filter = "*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.wmf;*.tif;*.tiff|*.bmp;*.jpg;*.jpeg;*.gif;*.png" & _
            ";*.wmf;*.tif;*.tiff|*.ico|*.ico|*.icl;*.exe;*.dll|*.icl;*.exe;*.dll"
        Me.IconSelector.Location = New System.Drawing.Point(48, 92)
        Me.IconSelector.Name = "CIcon"
        Me.IconSelector.Size = New System.Drawing.Size(16, 16)
        Me.IconSelector.TabIndex = 28
        Me.IconSelector.Text = "SelectIcon1"
        '
        'ActionGroupOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.EnableTitleCheck)
        Me.Controls.Add(Me.EnableMenuCheck)
        Me.Controls.Add(Me.LbText)
        Me.Controls.Add(Me.TextBox)
        Me.Controls.Add(Me.LbIcon)
        Me.Controls.Add(Me.IconSelector)
        Me.Controls.Add(Me.ButIcon)
        Me.Name = "ActionGroupOptionPanel"
        Me.Size = New System.Drawing.Size(500, 400)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EnableTitleCheck As KryptonCheckBox
    Friend WithEvents EnableMenuCheck As KryptonCheckBox
    Private WithEvents LbText As KryptonLabel
    Friend WithEvents TextBox As KryptonTextBox
    Private WithEvents LbIcon As KryptonLabel
    Private WithEvents ButIcon As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents IconSelector As SelectIcon
    Private WithEvents CColor As ActionComponent
End Class
