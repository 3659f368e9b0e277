Partial Class TaskTimeControl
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
        Me.LbTrigger = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CbBTrigger = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.LbTaskTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DTPTime = New System.Windows.Forms.DateTimePicker()
        Me.LbWeek = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LVWeek = New ColumnListView()
        Me.LVMonth = New ColumnListView()
        Me.LbMonth = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SuspendLayout()
        '
        'LbTrigger
        '
        Me.LbTrigger.Location = New System.Drawing.Point(3, 6)
        Me.LbTrigger.Name = "LbTrigger"
        Me.LbTrigger.Size = New System.Drawing.Size(96, 20)
        Me.LbTrigger.TabIndex = 0
        Me.LbTrigger.Text = "Chạy tác vụ này"
        Me.LbTrigger.Values.ExtraText = ""
        Me.LbTrigger.Values.Image = Nothing
        Me.LbTrigger.Values.Text = "Chạy tác vụ này"
        '
        'CbBTrigger
        '
        Me.CbBTrigger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBTrigger.DropDownWidth = 200
        Me.CbBTrigger.FormattingEnabled = False
        Me.CbBTrigger.Items.AddRange(New Object() {"1 lần duy nhất", "Hàng ngày", "Hàng tuần", "Hàng tháng", "Mỗi khi đăng nhập"})
        Me.CbBTrigger.Location = New System.Drawing.Point(15, 32)
        Me.CbBTrigger.Name = "CbBTrigger"
        Me.CbBTrigger.Size = New System.Drawing.Size(200, 21)
        Me.CbBTrigger.TabIndex = 1
        '
        'LbTaskTime
        '
        Me.LbTaskTime.Location = New System.Drawing.Point(3, 59)
        Me.LbTaskTime.Name = "LbTaskTime"
        Me.LbTaskTime.Size = New System.Drawing.Size(107, 20)
        Me.LbTaskTime.TabIndex = 2
        Me.LbTaskTime.Text = "Thời gian để chạy"
        Me.LbTaskTime.Values.ExtraText = ""
        Me.LbTaskTime.Values.Image = Nothing
        Me.LbTaskTime.Values.Text = "Thời gian để chạy"
        '
        'DTPTime
        '
        Me.DTPTime.CustomFormat = "yyyy-MM-dd , hh:mm tt"
        Me.DTPTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPTime.Location = New System.Drawing.Point(15, 85)
        Me.DTPTime.Name = "DTPTime"
        Me.DTPTime.Size = New System.Drawing.Size(200, 20)
        Me.DTPTime.TabIndex = 3
        '
        'LbWeek
        '
        Me.LbWeek.Location = New System.Drawing.Point(3, 111)
        Me.LbWeek.Name = "LbWeek"
        Me.LbWeek.Size = New System.Drawing.Size(185, 20)
        Me.LbWeek.TabIndex = 4
        Me.LbWeek.Text = "Những ngày trong tuần để chạy"
        Me.LbWeek.Values.ExtraText = ""
        Me.LbWeek.Values.Image = Nothing
        Me.LbWeek.Values.Text = "Những ngày trong tuần để chạy"
        '
        'LVWeek
        '
        Me.LVWeek.CheckBoxes = True
        Me.LVWeek.Location = New System.Drawing.Point(15, 137)
        Me.LVWeek.Name = "LVWeek"
        Me.LVWeek.Size = New System.Drawing.Size(350, 50)
        Me.LVWeek.TabIndex = 5
        Me.LVWeek.UseCompatibleStateImageBehavior = False
        Me.LVWeek.View = System.Windows.Forms.View.SmallIcon
        '
        'LVMonth
        '
        Me.LVMonth.CheckBoxes = True
        Me.LVMonth.Location = New System.Drawing.Point(15, 219)
        Me.LVMonth.Name = "LVMonth"
        Me.LVMonth.Size = New System.Drawing.Size(350, 100)
        Me.LVMonth.TabIndex = 7
        Me.LVMonth.UseCompatibleStateImageBehavior = False
        Me.LVMonth.View = System.Windows.Forms.View.SmallIcon
        '
        'LbMonth
        '
        Me.LbMonth.Location = New System.Drawing.Point(3, 193)
        Me.LbMonth.Name = "LbMonth"
        Me.LbMonth.Size = New System.Drawing.Size(192, 20)
        Me.LbMonth.TabIndex = 6
        Me.LbMonth.Text = "Những ngày trong tháng để chạy"
        Me.LbMonth.Values.ExtraText = ""
        Me.LbMonth.Values.Image = Nothing
        Me.LbMonth.Values.Text = "Những ngày trong tháng để chạy"
        '
        'TaskTimeControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.CbBTrigger)
        Me.Controls.Add(Me.LVWeek)
        Me.Controls.Add(Me.LbMonth)
        Me.Controls.Add(Me.LbWeek)
        Me.Controls.Add(Me.DTPTime)
        Me.Controls.Add(Me.LVMonth)
        Me.Controls.Add(Me.LbTaskTime)
        Me.Controls.Add(Me.LbTrigger)
        Me.Name = "TaskTimeControl"
        Me.Size = New System.Drawing.Size(400, 375)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LbTrigger As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CbBTrigger As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents LbTaskTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents DTPTime As System.Windows.Forms.DateTimePicker
    Private WithEvents LbWeek As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents LVWeek As ColumnListView
    Private WithEvents LVMonth As ColumnListView
    Private WithEvents LbMonth As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
