Namespace DiskCleaner
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BrokenShortcutScannerControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Components IsNot Nothing Then
                Components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private Components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CBCommonPath = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.LV = New ListView
        Me.H1 = New System.Windows.Forms.ColumnHeader
        Me.H3 = New System.Windows.Forms.ColumnHeader
        Me.SuspendLayout()
        '
        'CBCommonPath
        '
        Me.CBCommonPath.Checked = True
        Me.CBCommonPath.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBCommonPath.Location = New System.Drawing.Point(3, 3)
        Me.CBCommonPath.Name = "CBCommonPath"
        Me.CBCommonPath.Size = New System.Drawing.Size(487, 20)
        Me.CBCommonPath.TabIndex = 12
        Me.CBCommonPath.Text = "Chỉ tìm trong các thư mục chứa nhiều Shortcut như Desktop , StartMenu ( nên chọn )"
        Me.CBCommonPath.Values.ExtraText = ""
        Me.CBCommonPath.Values.Image = Nothing
        Me.CBCommonPath.Values.Text = "Chỉ tìm trong các thư mục chứa nhiều Shortcut như Desktop , StartMenu ( nên chọn )"
        Me.CBCommonPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.AutoArrange = False
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.H1, Me.H3})
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(3, 26)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(144, 121)
        Me.LV.TabIndex = 11
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'H1
        '
        Me.H1.Text = "Lối tắt"
        Me.H1.Width = 300
        '
        'H3
        '
        Me.H3.Text = "Chỉ đến tập tin"
        Me.H3.Width = 300
        '
        'BrokenShortcutScannerControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.CBCommonPath)
        Me.Name = "BrokenShortcutScannerControl"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents CBCommonPath As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents LV As ListView
    Private WithEvents H1 As System.Windows.Forms.ColumnHeader
    Private WithEvents H3 As System.Windows.Forms.ColumnHeader
End Class
End Namespace
