<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class ExplorerColumnSelector
    Inherits App.Controls.BaseForm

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
        Me.ButOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LExplorerDetail = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TB = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.LV = New ColumnListView
        Me.MyMenu = New MineLor.CommonTextProvider
        Me.SuspendLayout()
        '
        'ButOK
        '
        Me.MyMenu.SetCommonText(Me.ButOK, MineLor.CommonText.Accept)
        Me.ButOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButOK.Location = New System.Drawing.Point(176, 390)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(100, 24)
        Me.ButOK.TabIndex = 0
        Me.ButOK.Text = "Chấp nhận"
        Me.ButOK.Values.ExtraText = ""
        Me.ButOK.Values.Image = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOK.Values.Text = "Chấp nhận"
        '
        'ButCancel
        '
        Me.MyMenu.SetCommonText(Me.ButCancel, MineLor.CommonText.Cancel)
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(282, 390)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(100, 24)
        Me.ButCancel.TabIndex = 1
        Me.ButCancel.Text = "Hủy bỏ"
        Me.ButCancel.Values.ExtraText = ""
        Me.ButCancel.Values.Image = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButCancel.Values.Text = "Hủy bỏ"
        '
        'LExplorerDetail
        '
        Me.LExplorerDetail.Location = New System.Drawing.Point(12, 9)
        Me.LExplorerDetail.Name = "LExplorerDetail"
        Me.LExplorerDetail.Size = New System.Drawing.Size(261, 132)
        Me.LExplorerDetail.TabIndex = 2
        Me.LExplorerDetail.Text = "Đây là những cột có trong Windows Explorer ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<13> cột thứ 13" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Đối với" & _
            " thư mục :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<s> kích thước" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<d> số thư mục con" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<f> số tập " & _
            "tin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<i> số thư mục con và tập tin"
        Me.LExplorerDetail.Values.ExtraText = ""
        Me.LExplorerDetail.Values.Image = Nothing
        Me.LExplorerDetail.Values.Text = "Đây là những cột có trong Windows Explorer ." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<13> cột thứ 13" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Đối với" & _
            " thư mục :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<s> kích thước" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<d> số thư mục con" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<f> số tập " & _
            "tin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<i> số thư mục con và tập tin"
        '
        'TB
        '
        Me.TB.Location = New System.Drawing.Point(12, 361)
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(370, 20)
        Me.TB.TabIndex = 3
        '
        'LV
        '
        Me.LV.Location = New System.Drawing.Point(12, 147)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(370, 207)
        Me.LV.TabIndex = 5
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.List
        '
        'ExplorerColumnSelector
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(394, 426)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.LExplorerDetail)
        Me.Controls.Add(Me.ButCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimizeBox = False
        Me.Name = "ExplorerColumnSelector"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Windows Explorer columns"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LExplorerDetail As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TB As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents LV As ColumnListView
    Private WithEvents MyMenu As MineLor.CommonTextProvider
    Private WithEvents ButOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
