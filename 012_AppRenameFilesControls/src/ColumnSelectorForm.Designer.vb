Imports ComponentFactory.Krypton.Toolkit
Imports TextKeys

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend NotInheritable Class ColumnSelectorForm
    Inherits BaseForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ColumnSelectorForm))
        Me.Lb = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LV = New ColumnListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ButOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Presenter = New MineLor.CommonTextProvider()
        Me.SuspendLayout()
        '
        'Lb
        '
        Me.Lb.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lb.Location = New System.Drawing.Point(0, 0)
        Me.Lb.Name = "Lb"
        Me.Lb.Size = New System.Drawing.Size(444, 84)
        Me.Lb.TabIndex = 0
        Me.Lb.Text = resources.GetString("Lb.Text")
        Me.Lb.Values.ExtraText = ""
        Me.Lb.Values.Image = Nothing
        Me.Lb.Values.Text = resources.GetString("Lb.Values.Text")
        '
        'LV
        '
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 103)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(300, 311)
        Me.LV.TabIndex = 1
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "#"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = ""
        Me.ColumnHeader3.Width = 180
        '
        'ButOk
        '
        Me.Presenter.SetCommonText(Me.ButOk, CType(4, CommonText))
        Me.ButOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButOk.Location = New System.Drawing.Point(332, 361)
        Me.ButOk.Name = "ButOk"
        Me.ButOk.Size = New System.Drawing.Size(100, 24)
        Me.ButOk.TabIndex = 2
        Me.ButOk.Text = "Chấp nhận"
        Me.ButOk.Values.ExtraText = ""
        Me.ButOk.Values.Image = Nothing
        Me.ButOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOk.Values.Text = "Chấp nhận"
        '
        'ButCancel
        '
        Me.Presenter.SetCommonText(Me.ButCancel, CType(7, CommonText))
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(332, 390)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(100, 24)
        Me.ButCancel.TabIndex = 3
        Me.ButCancel.Text = "Hủy bỏ"
        Me.ButCancel.Values.ExtraText = ""
        Me.ButCancel.Values.Image = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButCancel.Values.Text = "Hủy bỏ"
        '
        'ExplorerColumnSelector
        '
        Me.AcceptButton = Me.ButOk
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(444, 426)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOk)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.Lb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ExplorerColumnSelector"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Windows Explorer columns"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Lb As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LV As ColumnListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Presenter As MineLor.CommonTextProvider
    Friend WithEvents ButOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButCancel As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
