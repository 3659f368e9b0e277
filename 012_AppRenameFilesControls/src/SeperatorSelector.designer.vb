<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SeperatorSelector
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.GSeperator = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.RBSpace = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.TBCustomSeperator = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.RBCustom = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBAllPunctuationMarks = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        CType(Me.GSeperator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GSeperator.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GSeperator.Panel.SuspendLayout()
        Me.GSeperator.SuspendLayout()
        Me.SuspendLayout()
        '
        'GSeperator
        '
        Me.GSeperator.AutoSize = True
        Me.GSeperator.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GSeperator.HeaderVisibleSecondary = False
        Me.GSeperator.Location = New System.Drawing.Point(0, 0)
        Me.GSeperator.Name = "GSeperator"
        '
        'GSeperator.Panel
        '
        Me.GSeperator.Panel.Controls.Add(Me.RBSpace)
        Me.GSeperator.Panel.Controls.Add(Me.TBCustomSeperator)
        Me.GSeperator.Panel.Controls.Add(Me.RBCustom)
        Me.GSeperator.Panel.Controls.Add(Me.RBAllPunctuationMarks)
        Me.GSeperator.Size = New System.Drawing.Size(220, 154)
        Me.GSeperator.TabIndex = 0
        Me.GSeperator.Text = "Dấu cách"
        Me.GSeperator.ValuesPrimary.Description = ""
        Me.GSeperator.ValuesPrimary.Heading = "Dấu cách"
        Me.GSeperator.ValuesPrimary.Image = Nothing
        Me.GSeperator.ValuesSecondary.Description = ""
        Me.GSeperator.ValuesSecondary.Heading = "Description"
        Me.GSeperator.ValuesSecondary.Image = Nothing
        '
        'RBSpace
        '
        Me.RBSpace.Location = New System.Drawing.Point(3, 3)
        Me.RBSpace.Name = "RBSpace"
        Me.RBSpace.Size = New System.Drawing.Size(83, 20)
        Me.RBSpace.TabIndex = 19
        Me.RBSpace.Text = "Ký tự trắng"
        Me.RBSpace.Values.ExtraText = ""
        Me.RBSpace.Values.Image = Nothing
        Me.RBSpace.Values.Text = "Ký tự trắng"
        '
        'TBCustomSeperator
        '
        Me.TBCustomSeperator.Location = New System.Drawing.Point(17, 107)
        Me.TBCustomSeperator.Name = "TBCustomSeperator"
        Me.TBCustomSeperator.Size = New System.Drawing.Size(200, 22)
        Me.TBCustomSeperator.TabIndex = 22
        '
        'RBCustom
        '
        Me.RBCustom.Location = New System.Drawing.Point(3, 49)
        Me.RBCustom.Name = "RBCustom"
        Me.RBCustom.Size = New System.Drawing.Size(203, 52)
        Me.RBCustom.TabIndex = 21
        Me.RBCustom.Text = "Những (nhóm) ký tự chọn ở dưới" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dùng <...> để định nghĩa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VD  <a><12>< >"
        Me.RBCustom.Values.ExtraText = ""
        Me.RBCustom.Values.Image = Nothing
        Me.RBCustom.Values.Text = "Những (nhóm) ký tự chọn ở dưới" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dùng <...> để định nghĩa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VD  <a><12>< >"
        '
        'RBAllPunctuationMarks
        '
        Me.RBAllPunctuationMarks.Location = New System.Drawing.Point(3, 26)
        Me.RBAllPunctuationMarks.Name = "RBAllPunctuationMarks"
        Me.RBAllPunctuationMarks.Size = New System.Drawing.Size(134, 20)
        Me.RBAllPunctuationMarks.TabIndex = 20
        Me.RBAllPunctuationMarks.Text = "Tất cả dấu chấm câu"
        Me.RBAllPunctuationMarks.Values.ExtraText = ""
        Me.RBAllPunctuationMarks.Values.Image = Nothing
        Me.RBAllPunctuationMarks.Values.Text = "Tất cả dấu chấm câu"
        '
        'SeperatorSelector
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.GSeperator)
        Me.Name = "SeperatorSelector"
        Me.Size = New System.Drawing.Size(223, 157)
        CType(Me.GSeperator.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GSeperator.Panel.ResumeLayout(False)
        Me.GSeperator.Panel.PerformLayout()
        CType(Me.GSeperator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GSeperator.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents RBSpace As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents TBCustomSeperator As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents RBCustom As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBAllPunctuationMarks As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents GSeperator As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
End Class
