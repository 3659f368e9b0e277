<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProcessMonitorForm
    Inherits BaseForm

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
        Me.components = New System.ComponentModel.Container()
        Me.LbSelect = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LV1 = New ColumnListView()
        Me.CH_Process = New System.Windows.Forms.ColumnHeader()
        Me.CH_MainWindowTitle = New System.Windows.Forms.ColumnHeader()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.LV2 = New ColumnListView()
        Me.CH_ToMonitor = New System.Windows.Forms.ColumnHeader()
        Me.CH_CPU = New System.Windows.Forms.ColumnHeader()
        Me.CBHideSys = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ButDel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButRefresh = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LbTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NUD = New System.Windows.Forms.NumericUpDown()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ButStart = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButStop = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CBKill = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.LI1 = New MineLor.CommonTextProvider()
        Me.LLbOption = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.BalloonTip1 = New GroupArranger()
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LbSelect
        '
        Me.LbSelect.Location = New System.Drawing.Point(12, 12)
        Me.LbSelect.Name = "LbSelect"
        Me.LbSelect.Size = New System.Drawing.Size(477, 20)
        Me.LbSelect.TabIndex = 0
        Me.LbSelect.Text = "Nhấp đôi vào danh sách bên trái để chọn những chương trình mà bạn muốn theo dõi"
        Me.LbSelect.Values.ExtraText = ""
        Me.LbSelect.Values.Image = Nothing
        Me.LbSelect.Values.Text = "Nhấp đôi vào danh sách bên trái để chọn những chương trình mà bạn muốn theo dõi"
        '
        'LV1
        '
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Process, Me.CH_MainWindowTitle})
        Me.LV1.FullRowSelect = True
        Me.LV1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV1.Location = New System.Drawing.Point(12, 38)
        Me.LV1.Name = "LV1"
        Me.LV1.Size = New System.Drawing.Size(300, 160)
        Me.LV1.SmallImageList = Me.ImageList1
        Me.LV1.TabIndex = 1
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'CH_Process
        '
        Me.CH_Process.Text = "Tiến trình"
        Me.CH_Process.Width = 100
        '
        'CH_MainWindowTitle
        '
        Me.CH_MainWindowTitle.Text = ""
        Me.CH_MainWindowTitle.Width = 150
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'LV2
        '
        Me.LV2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_ToMonitor, Me.CH_CPU})
        Me.LV2.FullRowSelect = True
        Me.LV2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV2.Location = New System.Drawing.Point(318, 38)
        Me.LV2.Name = "LV2"
        Me.LV2.Size = New System.Drawing.Size(300, 160)
        Me.LV2.SmallImageList = Me.ImageList1
        Me.LV2.TabIndex = 4
        Me.LV2.UseCompatibleStateImageBehavior = False
        Me.LV2.View = System.Windows.Forms.View.Details
        '
        'CH_ToMonitor
        '
        Me.CH_ToMonitor.Text = "Tiến trình để theo dõi"
        Me.CH_ToMonitor.Width = 150
        '
        'CH_CPU
        '
        Me.CH_CPU.Text = "% CPU"
        Me.CH_CPU.Width = 100
        '
        'CBHideSys
        '
        Me.CBHideSys.Location = New System.Drawing.Point(118, 208)
        Me.CBHideSys.Name = "CBHideSys"
        Me.CBHideSys.Size = New System.Drawing.Size(232, 20)
        Me.CBHideSys.TabIndex = 2
        Me.CBHideSys.Text = "Chỉ hiện các tiến trình của người dùng"
        Me.CBHideSys.Values.ExtraText = ""
        Me.CBHideSys.Values.Image = Nothing
        Me.CBHideSys.Values.Text = "Chỉ hiện các tiến trình của người dùng"
        '
        'ButDel
        '
        Me.LI1.SetCommonText(Me.ButDel, MineLor.CommonText.Delete)
        Me.ButDel.Location = New System.Drawing.Point(478, 204)
        Me.ButDel.Name = "ButDel"
        Me.ButDel.Size = New System.Drawing.Size(100, 24)
        Me.ButDel.TabIndex = 5
        Me.ButDel.Text = "Xóa"
        Me.ButDel.Values.ExtraText = ""
        Me.ButDel.Values.Image = Nothing
        Me.ButDel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButDel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButDel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButDel.Values.Text = "Xóa"
        '
        'ButRefresh
        '
        Me.LI1.SetCommonText(Me.ButRefresh, MineLor.CommonText.Refresh)
        Me.ButRefresh.Location = New System.Drawing.Point(12, 204)
        Me.ButRefresh.Name = "ButRefresh"
        Me.ButRefresh.Size = New System.Drawing.Size(100, 24)
        Me.ButRefresh.TabIndex = 3
        Me.ButRefresh.Text = "Làm tươi"
        Me.ButRefresh.Values.ExtraText = ""
        Me.ButRefresh.Values.Image = Nothing
        Me.ButRefresh.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRefresh.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRefresh.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRefresh.Values.Text = "Làm tươi"
        '
        'LbTime
        '
        Me.BalloonTip1.SetArrangeGroup(Me.LbTime, 1)
        Me.LbTime.Location = New System.Drawing.Point(9, 243)
        Me.LbTime.Name = "LbTime"
        Me.LbTime.Size = New System.Drawing.Size(529, 36)
        Me.LbTime.TabIndex = 6
        Me.LbTime.Text = "Tắt máy hoặc hiện thông báo nếu những tiến trình được theo dõi dừng làm việc trong ( phút ) :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tiến trình tự tắt hoặc bị tắt cũng coi " & _
            "như là dừng làm việc"
        Me.LbTime.Values.ExtraText = ""
        Me.LbTime.Values.Image = Nothing
        Me.LbTime.Values.Text = "Tắt máy hoặc hiện thông báo nếu những tiến trình được theo dõi dừng làm việc trong ( phút ) :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tiến trình t" & _
            "ự tắt hoặc bị tắt cũng coi như là dừng làm việc"
        '
        'NUD
        '
        Me.BalloonTip1.SetArrangeGroup(Me.NUD, 1)
        Me.BalloonTip1.SetArrangeGroupIndex(Me.NUD, 1)
        Me.NUD.Location = New System.Drawing.Point(544, 243)
        Me.NUD.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.NUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD.Name = "NUD"
        Me.NUD.Size = New System.Drawing.Size(50, 20)
        Me.NUD.TabIndex = 7
        Me.NUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'ButStart
        '
        Me.LI1.SetCommonText(Me.ButStart, MineLor.CommonText.Start)
        Me.ButStart.Location = New System.Drawing.Point(191, 351)
        Me.ButStart.Name = "ButStart"
        Me.ButStart.Size = New System.Drawing.Size(100, 24)
        Me.ButStart.TabIndex = 10
        Me.ButStart.Text = "Bắt đầu"
        Me.ButStart.Values.ExtraText = ""
        Me.ButStart.Values.Image = Nothing
        Me.ButStart.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButStart.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButStart.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButStart.Values.Text = "Bắt đầu"
        '
        'ButStop
        '
        Me.LI1.SetCommonText(Me.ButStop, MineLor.CommonText.Stop)
        Me.ButStop.Enabled = False
        Me.ButStop.Location = New System.Drawing.Point(297, 352)
        Me.ButStop.Name = "ButStop"
        Me.ButStop.Size = New System.Drawing.Size(100, 24)
        Me.ButStop.TabIndex = 11
        Me.ButStop.Text = "Dừng lại"
        Me.ButStop.Values.ExtraText = ""
        Me.ButStop.Values.Image = Nothing
        Me.ButStop.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButStop.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButStop.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButStop.Values.Text = "Dừng lại"
        '
        'CBKill
        '
        Me.CBKill.Location = New System.Drawing.Point(12, 290)
        Me.CBKill.Name = "CBKill"
        Me.CBKill.Size = New System.Drawing.Size(312, 20)
        Me.CBKill.TabIndex = 8
        Me.CBKill.Text = "Tắt tiến trình nếu nó ngừng chạy nhưng không tự tắt"
        Me.CBKill.Values.ExtraText = ""
        Me.CBKill.Values.Image = Nothing
        Me.CBKill.Values.Text = "Tắt tiến trình nếu nó ngừng chạy nhưng không tự tắt"
        '
        'LLbOption
        '
        Me.LLbOption.Location = New System.Drawing.Point(9, 316)
        Me.LLbOption.Name = "LLbOption"
        Me.LLbOption.Size = New System.Drawing.Size(435, 20)
        Me.LLbOption.TabIndex = 9
        Me.LLbOption.Text = "Bấm dô đây để chọn làm gì sau khi tất cả tiến trình được theo dõi ngừng chạy"
        Me.LLbOption.Values.ExtraText = ""
        Me.LLbOption.Values.Image = Nothing
        Me.LLbOption.Values.Text = "Bấm dô đây để chọn làm gì sau khi tất cả tiến trình được theo dõi ngừng chạy"
        '
        'ProcessMonitorForm
        '
        MyBase.Caption.PanelVisible = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(644, 384)
        Me.Controls.Add(Me.LLbOption)
        Me.Controls.Add(Me.CBKill)
        Me.Controls.Add(Me.ButStop)
        Me.Controls.Add(Me.ButStart)
        Me.Controls.Add(Me.NUD)
        Me.Controls.Add(Me.LbTime)
        Me.Controls.Add(Me.ButRefresh)
        Me.Controls.Add(Me.ButDel)
        Me.Controls.Add(Me.CBHideSys)
        Me.Controls.Add(Me.LV2)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.LbSelect)
        Me.MaximizeBox = False
        Me.Name = "ProcessMonitorForm"
        Me.Text = "Shutdown Scheduler"
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LbSelect As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents LV1 As ColumnListView
    Private WithEvents CH_Process As System.Windows.Forms.ColumnHeader
    Private WithEvents CH_MainWindowTitle As System.Windows.Forms.ColumnHeader
    Private WithEvents LV2 As ColumnListView
    Private WithEvents CH_ToMonitor As System.Windows.Forms.ColumnHeader
    Private WithEvents CBHideSys As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ButDel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButRefresh As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LbTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents NUD As System.Windows.Forms.NumericUpDown
    Private WithEvents CH_CPU As System.Windows.Forms.ColumnHeader
    Private WithEvents Timer1 As System.Windows.Forms.Timer
    Private WithEvents ButStart As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButStop As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBKill As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents LI1 As MineLor.CommonTextProvider
    Private WithEvents LLbOption As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private WithEvents BalloonTip1 As GroupArranger
End Class
