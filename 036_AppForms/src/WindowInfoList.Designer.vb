<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WindowInfoList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LV = New ColumnListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.SmallIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.TS = New System.Windows.Forms.ToolStrip
        Me.ButSave = New System.Windows.Forms.ToolStripButton
        Me.ButRefresh = New System.Windows.Forms.ToolStripButton
        Me.ButAdd = New System.Windows.Forms.ToolStripButton
        Me.ButDelete = New System.Windows.Forms.ToolStripButton
        Me.ButCopy = New System.Windows.Forms.ToolStripButton
        Me.ButPaste = New System.Windows.Forms.ToolStripButton
        Me.ButDuplicate = New System.Windows.Forms.ToolStripButton
        Me.SW = New SelectWindowControl
        Me.MBut = New ActionComponent
        Me.TS.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(6, 34)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(588, 261)
        Me.LV.SmallImageList = Me.SmallIcons
        Me.LV.TabIndex = 6
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 175
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Window class"
        Me.ColumnHeader2.Width = 175
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Window caption"
        Me.ColumnHeader3.Width = 175
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Program"
        Me.ColumnHeader4.Width = 200
        '
        'SmallIcons
        '
        Me.SmallIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.SmallIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.SmallIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'TS
        '
        Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButSave, Me.ButRefresh, Me.ButAdd, Me.ButDelete, Me.ButCopy, Me.ButPaste, Me.ButDuplicate})
        Me.TS.Location = New System.Drawing.Point(0, 0)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(600, 25)
        Me.TS.TabIndex = 5
        Me.MBut.SetCommonText(Me.ButSave, UiResources.CommonText.Save)
        '
        'ButSave
        '
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(35, 22)
        Me.ButSave.Text = "Save"
        Me.MBut.SetCommonText(Me.ButRefresh, UiResources.CommonText.Refresh)
        '
        'ButRefresh
        '
        Me.ButRefresh.Name = "ButRefresh"
        Me.ButRefresh.Size = New System.Drawing.Size(50, 22)
        Me.ButRefresh.Text = "Refresh"
        Me.MBut.SetCommonText(Me.ButAdd, UiResources.CommonText.Add)
        '
        'ButAdd
        '
        Me.ButAdd.Name = "ButAdd"
        Me.ButAdd.Size = New System.Drawing.Size(33, 22)
        Me.ButAdd.Text = "Add"
        Me.MBut.SetCommonText(Me.ButDelete, UiResources.CommonText.Delete)
        '
        'ButDelete
        '
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(44, 22)
        Me.ButDelete.Text = "Delete"
        '
        'ButCopy
        '
        Me.ButCopy.Image = Global.Options.Config.Images.ImageResources.Copy
        Me.ButCopy.Name = "ButCopy"
        Me.ButCopy.Size = New System.Drawing.Size(55, 22)
        Me.ButCopy.Text = "Copy"
        '
        'ButPaste
        '
        Me.ButPaste.Image = Global.Options.Config.Images.ImageResources.Paste
        Me.ButPaste.Name = "ButPaste"
        Me.ButPaste.Size = New System.Drawing.Size(55, 22)
        Me.ButPaste.Text = "Paste"
        '
        'ButDuplicate
        '
        Me.ButDuplicate.Image = Global.Options.Config.Images.ImageResources.Copy
        Me.ButDuplicate.Name = "ButDuplicate"
        Me.ButDuplicate.Size = New System.Drawing.Size(77, 22)
        Me.ButDuplicate.Text = "Duplicate"
        '
        'SW
        '
        Me.SW.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SW.AutoSize = True
        Me.SW.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SW.Location = New System.Drawing.Point(6, 301)
        Me.SW.Name = "SW"
        Me.SW.Size = New System.Drawing.Size(455, 182)
        Me.SW.TabIndex = 7
        Me.SW.Rule = Nothing
        Me.SW.EnableChecked = False
        Me.SW.WindowName = ""
        '
        'WindowInfoList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.SW)
        Me.Controls.Add(Me.TS)
        Me.Name = "WindowInfoList"
        Me.Size = New System.Drawing.Size(600, 486)
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LV As ColumnListView
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Private WithEvents TS As System.Windows.Forms.ToolStrip
    Private WithEvents ButSave As System.Windows.Forms.ToolStripButton
    Private WithEvents ButRefresh As System.Windows.Forms.ToolStripButton
    Private WithEvents ButAdd As System.Windows.Forms.ToolStripButton
    Private WithEvents ButDelete As System.Windows.Forms.ToolStripButton
    Private WithEvents ButCopy As System.Windows.Forms.ToolStripButton
    Private WithEvents ButPaste As System.Windows.Forms.ToolStripButton
    Private WithEvents ButDuplicate As System.Windows.Forms.ToolStripButton
    Private WithEvents SW As SelectWindowControl
    Private WithEvents SmallIcons As System.Windows.Forms.ImageList
    Private WithEvents MBut As ActionComponent
End Class
