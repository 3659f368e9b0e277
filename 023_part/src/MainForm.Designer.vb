<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.LV = New ColumnListView()
        Me.HName = New System.Windows.Forms.ColumnHeader()
        Me.HFile = New System.Windows.Forms.ColumnHeader()
        Me.HOldSize = New System.Windows.Forms.ColumnHeader()
        Me.HNewSize = New System.Windows.Forms.ColumnHeader()
        Me.HRate = New System.Windows.Forms.ColumnHeader()
        Me.HDescription = New System.Windows.Forms.ColumnHeader()
        Me.ButBuild = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TS = New System.Windows.Forms.ToolStrip()
        Me.Slb = New System.Windows.Forms.ToolStripLabel()
        Me.PB = New System.Windows.Forms.ToolStripProgressBar()
        Me.Lb = New System.Windows.Forms.Label()
        Me.P = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.LH = New MineLor.CommonTextProvider()
        Me.TS.SuspendLayout()
        CType(Me.P, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HName, Me.HFile, Me.HOldSize, Me.HNewSize, Me.HRate, Me.HDescription})
        Me.LV.FullRowSelect = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.Location = New System.Drawing.Point(12, 91)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(720, 306)
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'HName
        '
        Me.LH.SetCommonText(Me.HName, MineLor.CommonText.Name)
        Me.HName.Text = "Tên"
        Me.HName.Width = 150
        '
        'HFile
        '
        Me.LH.SetCommonText(Me.HFile, MineLor.CommonText.File)
        Me.HFile.Text = "Đường dẫn"
        Me.HFile.Width = 250
        '
        'HOldSize
        '
        Me.HOldSize.Text = "Kích thước hiện giờ KB"
        '
        'HNewSize
        '
        Me.HNewSize.Text = "Kích thước mới KB"
        '
        'HRate
        '
        Me.HRate.Text = "Tỉ lệ %"
        '
        'HDescription
        '
        Me.HDescription.Text = "!"
        Me.HDescription.Width = 100
        '
        'ButBuild
        '
        Me.LH.SetCommonText(Me.ButBuild, MineLor.CommonText.Create)
        Me.LH.SetShowText(Me.ButBuild, False)
        Me.ButBuild.Location = New System.Drawing.Point(116, 403)
        Me.ButBuild.Name = "Butbuild"
        Me.ButBuild.Size = New System.Drawing.Size(200, 24)
        Me.ButBuild.TabIndex = 3
        Me.ButBuild.Text = "Tạo Registry mới"
        Me.ButBuild.Values.ExtraText = ""
        Me.ButBuild.Values.Image = Nothing
        Me.ButBuild.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButBuild.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButBuild.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButBuild.Values.Text = "Tạo Registry mới"
        '
        'ButOK
        '
        Me.LH.SetCommonText(Me.ButOK, MineLor.CommonText.Enable)
        Me.ButOK.Enabled = False
        Me.LH.SetShowText(Me.ButOK, False)
        Me.ButOK.Location = New System.Drawing.Point(322, 403)
        Me.ButOK.Name = "Butok"
        Me.ButOK.Size = New System.Drawing.Size(200, 24)
        Me.ButOK.TabIndex = 4
        Me.ButOK.Text = "Chấp nhận Registry mới"
        Me.ButOK.Values.ExtraText = ""
        Me.ButOK.Values.Image = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOK.Values.Text = "Chấp nhận Registry mới"
        '
        'TS
        '
        Me.TS.AutoSize = False
        Me.TS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Slb, Me.PB})
        Me.TS.Location = New System.Drawing.Point(0, 444)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(744, 30)
        Me.TS.TabIndex = 5
        '
        'Slb
        '
        Me.Slb.Name = "Slb"
        Me.Slb.Size = New System.Drawing.Size(244, 27)
        Me.Slb.Text = "Bạn nên kiểm tra lại những đường dẫn ở trên"
        Me.Slb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PB
        '
        Me.PB.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.PB.AutoSize = False
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(100, 15)
        Me.PB.Step = 1
        '
        'Lb
        '
        Me.Lb.BackColor = System.Drawing.Color.Transparent
        Me.Lb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lb.Location = New System.Drawing.Point(5, 5)
        Me.Lb.Name = "Lb"
        Me.Lb.Size = New System.Drawing.Size(734, 60)
        Me.Lb.TabIndex = 10
        Me.Lb.Text = resources.GetString("Lb.Text")
        '
        'P
        '
        Me.P.Controls.Add(Me.Lb)
        Me.P.Dock = System.Windows.Forms.DockStyle.Top
        Me.P.Location = New System.Drawing.Point(0, 0)
        Me.P.Name = "P"
        Me.P.Padding = New System.Windows.Forms.Padding(5)
        Me.P.PanelBackStyle = CType(46, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.P.Size = New System.Drawing.Size(744, 70)
        Me.P.TabIndex = 12
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(744, 474)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.P)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButBuild)
        Me.Controls.Add(Me.TS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.Text = "WellaLor - Renew Registry"
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        CType(Me.P, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents LV As ColumnListView
    Private WithEvents HName As System.Windows.Forms.ColumnHeader
    Private WithEvents HFile As System.Windows.Forms.ColumnHeader
    Private WithEvents HOldSize As System.Windows.Forms.ColumnHeader
    Private WithEvents HNewSize As System.Windows.Forms.ColumnHeader
    Private WithEvents HRate As System.Windows.Forms.ColumnHeader
    Private WithEvents HDescription As System.Windows.Forms.ColumnHeader
    Private WithEvents ButBuild As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TS As System.Windows.Forms.ToolStrip
    Private WithEvents Slb As System.Windows.Forms.ToolStripLabel
    Private WithEvents PB As System.Windows.Forms.ToolStripProgressBar
    Private WithEvents Lb As System.Windows.Forms.Label
    Private WithEvents P As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents LH As MineLor.CommonTextProvider
End Class
