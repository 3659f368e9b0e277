<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
    Inherits App.Controls.BaseForm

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
        Me.components = New System.ComponentModel.Container
        Me.KCBRunAtLogon = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.IlistOptions = New System.Windows.Forms.ImageList(Me.components)
        Me.Hints = New MineLor.CommonTextProvider
        Me.BUp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.BDown = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBStartupHidden = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.LVStartup = New App.Controls.ColumnListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.LRunAfterStartup = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.SuspendLayout()
        '
        'KCBRunAtLogon
        '
        Me.Hints.SetCommonText(Me.KCBRunAtLogon, CType(59, MineLor.CommonText))
        Me.KCBRunAtLogon.LabelStyle = CType(2, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KCBRunAtLogon.Location = New System.Drawing.Point(12, 12)
        Me.KCBRunAtLogon.Name = "KCBRunAtLogon"
        Me.KCBRunAtLogon.Size = New System.Drawing.Size(201, 22)
        Me.KCBRunAtLogon.TabIndex = 0
        Me.KCBRunAtLogon.Text = "Tự động chạy sau khi đăng nhập"
        Me.KCBRunAtLogon.Values.ExtraText = ""
        Me.KCBRunAtLogon.Values.Image = Nothing
        Me.KCBRunAtLogon.Values.Text = "Tự động chạy sau khi đăng nhập"
        '
        'IlistOptions
        '
        Me.IlistOptions.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IlistOptions.ImageSize = New System.Drawing.Size(32, 32)
        Me.IlistOptions.TransparentColor = System.Drawing.Color.Transparent
        '
        'BUp
        '
        Me.Hints.SetCommonText(Me.BUp, CType(73, MineLor.CommonText))
        Me.BUp.Location = New System.Drawing.Point(268, 118)
        Me.BUp.Name = "BUp"
        Me.BUp.Size = New System.Drawing.Size(25, 25)
        Me.BUp.TabIndex = 8
        Me.BUp.Values.ExtraText = ""
        Me.BUp.Values.Image = Nothing
        Me.BUp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BUp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BUp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BUp.Values.Text = ""
        '
        'BDown
        '
        Me.Hints.SetCommonText(Me.BDown, CType(20, MineLor.CommonText))
        Me.BDown.Location = New System.Drawing.Point(268, 149)
        Me.BDown.Name = "BDown"
        Me.BDown.Size = New System.Drawing.Size(25, 25)
        Me.BDown.TabIndex = 8
        Me.BDown.Values.ExtraText = ""
        Me.BDown.Values.Image = Nothing
        Me.BDown.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BDown.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BDown.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BDown.Values.Text = ""
        '
        'CBStartupHidden
        '
        Me.Hints.SetCommonText(Me.CBStartupHidden, CType(60, MineLor.CommonText))
        Me.CBStartupHidden.Location = New System.Drawing.Point(12, 40)
        Me.CBStartupHidden.Name = "CBStartupHidden"
        Me.CBStartupHidden.Size = New System.Drawing.Size(260, 22)
        Me.CBStartupHidden.TabIndex = 12
        Me.CBStartupHidden.Text = "Thu nhỏ cửa sổ khi khởi động chương trình"
        Me.CBStartupHidden.Values.ExtraText = ""
        Me.CBStartupHidden.Values.Image = Nothing
        Me.CBStartupHidden.Values.Text = "Thu nhỏ cửa sổ khi khởi động chương trình"
        '
        'LVStartup
        '
        Me.LVStartup.CheckBoxes = True
        Me.LVStartup.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LVStartup.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVStartup.HideSelection = False
        Me.LVStartup.LargeImageList = Me.IlistOptions
        Me.LVStartup.Location = New System.Drawing.Point(12, 118)
        Me.LVStartup.MultiSelect = False
        Me.LVStartup.Name = "LVStartup"
        Me.LVStartup.Size = New System.Drawing.Size(250, 184)
        Me.LVStartup.SmallImageList = Me.IlistOptions
        Me.LVStartup.TabIndex = 7
        Me.LVStartup.UseCompatibleStateImageBehavior = False
        Me.LVStartup.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 220
        '
        'LRunAfterStartup
        '
        Me.LRunAfterStartup.Location = New System.Drawing.Point(12, 90)
        Me.LRunAfterStartup.Name = "LRunAfterStartup"
        Me.LRunAfterStartup.Size = New System.Drawing.Size(303, 22)
        Me.LRunAfterStartup.TabIndex = 9
        Me.LRunAfterStartup.Text = "Tự động chạy các chương trình này sau khi khởi động"
        Me.LRunAfterStartup.Values.ExtraText = ""
        Me.LRunAfterStartup.Values.Image = Nothing
        Me.LRunAfterStartup.Values.Text = "Tự động chạy các chương trình này sau khi khởi động"
        '
        'OptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 314)
        Me.Controls.Add(Me.LVStartup)
        Me.Controls.Add(Me.LRunAfterStartup)
        Me.Controls.Add(Me.KCBRunAtLogon)
        Me.Controls.Add(Me.CBStartupHidden)
        Me.Controls.Add(Me.BUp)
        Me.Controls.Add(Me.BDown)
        Me.Name = "OptionsForm"
        Me.Text = "Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents KCBRunAtLogon As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents IlistOptions As System.Windows.Forms.ImageList
    Private WithEvents Hints As MineLor.CommonTextProvider
    Private WithEvents LVStartup As App.Controls.ColumnListView
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents BUp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents BDown As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LRunAfterStartup As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CBStartupHidden As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
