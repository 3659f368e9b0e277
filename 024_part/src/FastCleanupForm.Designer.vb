<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FastCleanupForm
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

    Private WithEvents LV As CleanupListView
    Private WithEvents ColN As ColumnHeader
    Private WithEvents ColS As ColumnHeader
    Private WithEvents BOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents BW As MineLor.CommonTextProvider

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem1 As New ListViewItem(New String() {"Xóa thư mục tạm"}, -1, Color.Empty, Color.Empty, Nothing)
        Dim ListViewItem2 As New ListViewItem(New String() {"Xóa tập tin log của Windows"}, -1, Color.Empty, Color.Empty, Nothing)
        Dim ListViewItem3 As New ListViewItem(New String() {"Xóa danh sách tài liệu thường dùng"}, -1, Color.Empty, Color.Empty, Nothing)
        Dim ListViewItem4 As New ListViewItem(New String() {"Xóa History"}, -1, Color.Empty, Color.Empty, Nothing)
        Dim ListViewItem5 As New ListViewItem(New String() {"Xóa Internet Cache"}, -1, Color.Empty, Color.Empty, Nothing)
        Dim ListViewItem6 As New ListViewItem(New String() {"Xóa Cookie"}, -1, Color.Empty, Color.Empty, Nothing)
        Dim ListViewItem7 As New ListViewItem(New String() {"Xóa Track trong Registry"}, -1, Color.Empty, Color.Empty, Nothing)
        Dim ListViewItem8 As New ListViewItem(New String() {"Windows Vista Error Reporting"}, -1, Color.Empty, Color.Empty, Nothing)
        Dim ListViewItem9 As New ListViewItem("Windows Vista Error Reporting - User")
        LV = New CleanupListView
        ColN = New ColumnHeader
        ColS = New ColumnHeader
        BOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        BW = New MineLor.CommonTextProvider
        SuspendLayout()
        '
        'LV
        '
        LV.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        LV.CheckBoxes = True
        LV.Columns.AddRange(New ColumnHeader() {Me.ColN, Me.ColS})
        LV.FullRowSelect = True
        LV.GridLines = True
        LV.HeaderStyle = ColumnHeaderStyle.Nonclickable
        LV.HideSelection = False
        ListViewItem1.StateImageIndex = 0
        ListViewItem1.Tag = "Temp"
        ListViewItem2.StateImageIndex = 0
        ListViewItem2.Tag = "Log"
        ListViewItem3.StateImageIndex = 0
        ListViewItem3.Tag = "Recent"
        ListViewItem4.StateImageIndex = 0
        ListViewItem4.Tag = "History"
        ListViewItem5.StateImageIndex = 0
        ListViewItem5.Tag = "InternetCache"
        ListViewItem6.StateImageIndex = 0
        ListViewItem6.Tag = "Cookie"
        ListViewItem7.StateImageIndex = 0
        ListViewItem7.Tag = "Registry"
        ListViewItem8.StateImageIndex = 0
        ListViewItem8.Tag = "WER"
        ListViewItem9.StateImageIndex = 0
        ListViewItem9.Tag = "WERU"
        LV.Items.AddRange(New ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9})
        LV.Location = New Point(12, 12)
        LV.Name = "LV"
        LV.Size = New Size(320, 210)
        LV.TabIndex = 0
        LV.UseCompatibleStateImageBehavior = False
        LV.View = System.Windows.Forms.View.Details
        ColN.Text = ""
        ColN.Width = 250
        ColS.Text = "Size ( MB )"
        '
        'BOK
        '
        BOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        BW.SetCommonText(BOK, ResourceKeys.CommonText.OK)
        BOK.Location = New Point(123, 228)
        BOK.Name = "BOK"
        BOK.Size = New Size(100, 24)
        BOK.TabIndex = 1
        BOK.Text = "OK"
        BOK.Values.ExtraText = ""
        BOK.Values.Image = Nothing
        BOK.Values.ImageStates.ImageCheckedNormal = Nothing
        BOK.Values.ImageStates.ImageCheckedPressed = Nothing
        BOK.Values.ImageStates.ImageCheckedTracking = Nothing
        BOK.Values.Text = "OK"
        '
        'FastCleanup
        '
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        ClientSize = New Size(344, 264)

        Controls.Add(BOK)
        Controls.Add(LV)
        MaximizeBox = False
        Name = "FastCleanup"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "Fast Cleanup"
        ResumeLayout(False)
    End Sub

End Class
