<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
    Inherits BaseForm

    Private components As System.ComponentModel.IContainer

    Private WithEvents LV As ListView
    Private WithEvents ColName As ColumnHeader
    Private WithEvents ColType As ColumnHeader
    Private WithEvents BApply As Button
    Private WithEvents BDefault As Button
    Private WithEvents BRecommended As Button

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        LV = New ListView
        ColName = New ColumnHeader
        ColType = New ColumnHeader
        BApply = New Button
        BDefault = New Button
        BRecommended = New Button
        SuspendLayout()
        '
        'LV
        '
        LV.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        LV.CheckBoxes = True
        LV.Columns.AddRange(New ColumnHeader() {ColName, ColType})
        LV.FullRowSelect = True
        LV.HideSelection = False
        LV.Location = New Point(12, 12)
        LV.Name = "LV"
        LV.Size = New Size(360, 360)
        LV.Sorting = SortOrder.Ascending
        LV.TabIndex = 0
        LV.UseCompatibleStateImageBehavior = False
        LV.View = View.Details
        ColName.Text = "Service"
        ColName.Width = 200
        ColType.Text = "Start type"
        ColType.Width = 130
        '
        'BDefault
        '
        BDefault.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        BDefault.Location = New Point(12, 380)
        BDefault.Name = "BDefault"
        BDefault.Size = New Size(100, 24)
        BDefault.TabIndex = 1
        BDefault.Text = "Default"
        '
        'BRecommended
        '
        BRecommended.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        BRecommended.Location = New Point(118, 380)
        BRecommended.Name = "BRecommended"
        BRecommended.Size = New Size(100, 24)
        BRecommended.TabIndex = 2
        BRecommended.Text = "Recommended"
        '
        'BApply
        '
        BApply.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        BApply.Location = New Point(272, 380)
        BApply.Name = "BApply"
        BApply.Size = New Size(100, 24)
        BApply.TabIndex = 3
        BApply.Text = "Apply"
        '
        'MainWindow
        '
        ClientSize = New Size(384, 416)
        Controls.Add(LV)
        Controls.Add(BDefault)
        Controls.Add(BRecommended)
        Controls.Add(BApply)
        Name = "MainWindow"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Service Manager"
        ResumeLayout(False)
    End Sub

End Class
