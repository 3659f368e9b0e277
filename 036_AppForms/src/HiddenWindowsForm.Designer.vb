<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HiddenWindowsForm
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        LV = New System.Windows.Forms.ListView()
        CH = New System.Windows.Forms.ColumnHeader()
        CH2 = New System.Windows.Forms.ColumnHeader()
        IL = New System.Windows.Forms.ImageList(components)
        TS = New System.Windows.Forms.ToolStrip()
        TSBShowWindow = New System.Windows.Forms.ToolStripButton()
        TSBShowWindowSytemMenu = New System.Windows.Forms.ToolStripButton()
        TSBRefresh = New System.Windows.Forms.ToolStripButton()
        TS.SuspendLayout()
        SuspendLayout()
        ' 
        ' LV
        ' 
        LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {CH, CH2})
        LV.Dock = System.Windows.Forms.DockStyle.Fill
        LV.FullRowSelect = True
        LV.Location = New System.Drawing.Point(0, 25)
        LV.MultiSelect = False
        LV.Name = "LV"
        LV.Size = New System.Drawing.Size(384, 239)
        LV.SmallImageList = IL
        LV.TabIndex = 0
        LV.UseCompatibleStateImageBehavior = False
        LV.View = System.Windows.Forms.View.Details
        ' 
        ' CH
        ' 
        CH.Text = "Caption"
        CH.Width = 100
        ' 
        ' CH2
        ' 
        CH2.Text = "Process image path"
        CH2.Width = 250
        ' 
        ' IL
        ' 
        IL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        IL.ImageSize = New System.Drawing.Size(16, 16)
        IL.TransparentColor = System.Drawing.Color.Transparent
        ' 
        ' TS
        ' 
        TS.Font = New System.Drawing.Font("Segoe UI", 9F)
        TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {TSBShowWindow, TSBShowWindowSytemMenu, TSBRefresh})
        TS.Location = New System.Drawing.Point(0, 0)
        TS.Name = "TS"
        TS.Size = New System.Drawing.Size(384, 25)
        TS.TabIndex = 1
        ' 
        ' TSBShowWindow
        ' 
        TSBShowWindow.Name = "TSBShowWindow"
        TSBShowWindow.Size = New System.Drawing.Size(85, 22)
        TSBShowWindow.Text = "Show window"
        ' 
        ' TSBShowWindowSytemMenu
        ' 
        TSBShowWindowSytemMenu.Name = "TSBShowWindowSytemMenu"
        TSBShowWindowSytemMenu.Size = New System.Drawing.Size(167, 22)
        TSBShowWindowSytemMenu.Text = "Show window's system menu"
        ' 
        ' TSBRefresh
        ' 
        TSBRefresh.Name = "TSBRefresh"
        TSBRefresh.Size = New System.Drawing.Size(50, 22)
        TSBRefresh.Text = "Refresh"
        ' 
        ' HiddenWindowsForm
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(384, 264)
        Controls.Add(LV)
        Controls.Add(TS)
        Name = "HiddenWindowsForm"
        Text = "Hidden Windows"
        TS.ResumeLayout(False)
        TS.PerformLayout()
        ResumeLayout(False)
        PerformLayout()

    End Sub
    Private WithEvents CH As System.Windows.Forms.ColumnHeader
    Private WithEvents CH2 As System.Windows.Forms.ColumnHeader
    Private WithEvents TS As System.Windows.Forms.ToolStrip
    Private WithEvents TSBShowWindow As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBShowWindowSytemMenu As System.Windows.Forms.ToolStripButton
    Private WithEvents LV As System.Windows.Forms.ListView
    Private WithEvents IL As System.Windows.Forms.ImageList
    Private WithEvents TSBRefresh As System.Windows.Forms.ToolStripButton
End Class
