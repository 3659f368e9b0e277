Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial NotInheritable Class PanelUtilities
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.LViconbig = New System.Windows.Forms.ImageList(Me.components)
        Me.LVwinutlt = New c.c.SettingsListView
        Me.GButilities = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        CType(Me.GButilities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GButilities.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GButilities.Panel.SuspendLayout()
        Me.GButilities.SuspendLayout()
        Me.SuspendLayout()
        '
        'LViconbig
        '
        Me.LViconbig.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.LViconbig.ImageSize = New System.Drawing.Size(32, 32)
        Me.LViconbig.TransparentColor = System.Drawing.Color.Transparent
        '
        'LVwinutlt
        '
        Me.LVwinutlt.BackColor = System.Drawing.SystemColors.Window
        Me.LVwinutlt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVwinutlt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVwinutlt.LargeImageList = Me.LViconbig
        Me.LVwinutlt.Location = New System.Drawing.Point(0, 0)
        Me.LVwinutlt.Name = "LVwinutlt"
        Me.LVwinutlt.Size = New System.Drawing.Size(573, 507)
        Me.LVwinutlt.TabIndex = 0
        Me.LVwinutlt.UseCompatibleStateImageBehavior = False
        Me.LVwinutlt.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GButilities
        '
        Me.GButilities.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GButilities.HeaderVisibleSecondary = False
        Me.GButilities.Location = New System.Drawing.Point(0, 0)
        Me.GButilities.Name = "GButilities"
        '
        'GButilities.Panel
        '
        Me.GButilities.Panel.Controls.Add(Me.LVwinutlt)
        Me.GButilities.Size = New System.Drawing.Size(575, 530)
        Me.GButilities.TabIndex = 3
        Me.GButilities.Text = "Vài tiện ích của WindowsXP"
        Me.GButilities.ValuesPrimary.Description = ""
        Me.GButilities.ValuesPrimary.Heading = "Vài tiện ích của WindowsXP"
        Me.GButilities.ValuesPrimary.Image = Nothing
        Me.GButilities.ValuesSecondary.Description = ""
        Me.GButilities.ValuesSecondary.Heading = "Description"
        Me.GButilities.ValuesSecondary.Image = Nothing
        '
        'PanelUtilities
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.GButilities)
        Me.Name = "PanelUtilities"
        Me.Size = New System.Drawing.Size(575, 530)
        CType(Me.GButilities.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GButilities.Panel.ResumeLayout(False)
        CType(Me.GButilities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GButilities.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#Disable Warning
    Private WithEvents LViconbig As System.Windows.Forms.ImageList
    Private WithEvents LVwinutlt As c.c.SettingsListView
    Friend WithEvents GButilities As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
#Enable Warning
End Class
End Namespace
