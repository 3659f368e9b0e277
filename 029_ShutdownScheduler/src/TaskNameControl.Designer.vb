Partial Class TaskNameControl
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
        Me.LbTaskName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CBprop = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TBName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBComment = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CBHide = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.BalloonTip1 = New GroupArranger()
        CType(Me.BalloonTip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LbTaskName
        '
        Me.BalloonTip1.SetArrangeGroup(Me.LbTaskName, 1)
        Me.LbTaskName.Location = New System.Drawing.Point(3, 10)
        Me.LbTaskName.Name = "LbTaskName"
        Me.LbTaskName.Size = New System.Drawing.Size(89, 52)
        Me.LbTaskName.TabIndex = 0
        Me.LbTaskName.Text = "Tên của tác vụ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "C" & _
            "hú thích"
        Me.LbTaskName.Values.ExtraText = ""
        Me.LbTaskName.Values.Image = Nothing
        Me.LbTaskName.Values.Text = "Tên của tác vụ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "C" & _
            "hú thích"
        '
        'CBprop
        '
        Me.CBprop.Location = New System.Drawing.Point(6, 342)
        Me.CBprop.Name = "CBprop"
        Me.CBprop.Size = New System.Drawing.Size(394, 20)
        Me.CBprop.TabIndex = 4
        Me.CBprop.Text = "Mở bản thuộc tính của tác vụ này sau khi bạn bấm nút 'Hoàn thành'"
        Me.CBprop.Values.ExtraText = ""
        Me.CBprop.Values.Image = Nothing
        Me.CBprop.Values.Text = "Mở bản thuộc tính của tác vụ này sau khi bạn bấm nút 'Hoàn thành'"
        '
        'TBName
        '
        Me.BalloonTip1.SetArrangeGroup(Me.TBName, 1)
        Me.BalloonTip1.SetArrangeGroupIndex(Me.TBName, 1)
        Me.TBName.Location = New System.Drawing.Point(98, 10)
        Me.TBName.Name = "TBName"
        Me.TBName.Size = New System.Drawing.Size(200, 20)
        Me.TBName.TabIndex = 1
        '
        'TBComment
        '
        Me.BalloonTip1.SetArrangeGroup(Me.TBComment, 1)
        Me.BalloonTip1.SetArrangeGroupIndex(Me.TBComment, 1)
        Me.TBComment.Location = New System.Drawing.Point(98, 42)
        Me.TBComment.Name = "TBComment"
        Me.TBComment.Size = New System.Drawing.Size(200, 20)
        Me.TBComment.TabIndex = 2
        '
        'CBHide
        '
        Me.CBHide.Location = New System.Drawing.Point(6, 75)
        Me.CBHide.Name = "CBHide"
        Me.CBHide.Size = New System.Drawing.Size(363, 20)
        Me.CBHide.TabIndex = 3
        Me.CBHide.Text = "Ẩn tác vụ này để ngăn người khác ( không có nghề ) nhìn thấy"
        Me.CBHide.Values.ExtraText = ""
        Me.CBHide.Values.Image = Nothing
        Me.CBHide.Values.Text = "Ẩn tác vụ này để ngăn người khác ( không có nghề ) nhìn thấy"
        '
        'TaskNameControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.LbTaskName)
        Me.Controls.Add(Me.TBComment)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.CBprop)
        Me.Controls.Add(Me.CBHide)
        Me.Name = "TaskNameControl"
        Me.Size = New System.Drawing.Size(400, 375)
        CType(Me.BalloonTip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LbTaskName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CBprop As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TBName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBComment As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CBHide As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents BalloonTip1 As GroupArranger
End Class
