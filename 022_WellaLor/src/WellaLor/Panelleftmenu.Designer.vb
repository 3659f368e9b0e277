Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelLeftMenu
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
        Me.Pn2 = New System.Windows.Forms.Panel
        Me.PB2 = New System.Windows.Forms.PictureBox
        Me.Pn1 = New System.Windows.Forms.Panel
        Me.PB1 = New System.Windows.Forms.PictureBox
        Me.Pn3 = New System.Windows.Forms.Panel
        Me.PB3 = New System.Windows.Forms.PictureBox
        Me.Pn2.SuspendLayout()
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pn1.SuspendLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pn3.SuspendLayout()
        CType(Me.PB3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pn2
        '
        Me.Pn2.BackColor = System.Drawing.Color.White
        Me.Pn2.Controls.Add(Me.PB2)
        Me.Pn2.Location = New System.Drawing.Point(0, 35)
        Me.Pn2.Name = "Pn2"
        Me.Pn2.Size = New System.Drawing.Size(150, 25)
        Me.Pn2.TabIndex = 36
        '
        'PB2
        '
        Me.PB2.BackColor = System.Drawing.Color.Transparent
        Me.PB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PB2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PB2.Location = New System.Drawing.Point(0, 0)
        Me.PB2.Name = "PB2"
        Me.PB2.Size = New System.Drawing.Size(150, 24)
        Me.PB2.TabIndex = 27
        Me.PB2.TabStop = False
        '
        'Pn1
        '
        Me.Pn1.BackColor = System.Drawing.Color.White
        Me.Pn1.Controls.Add(Me.PB1)
        Me.Pn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pn1.Location = New System.Drawing.Point(0, 0)
        Me.Pn1.Name = "Pn1"
        Me.Pn1.Size = New System.Drawing.Size(150, 25)
        Me.Pn1.TabIndex = 35
        '
        'PB1
        '
        Me.PB1.BackColor = System.Drawing.Color.Transparent
        Me.PB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PB1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PB1.Location = New System.Drawing.Point(0, 0)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(150, 24)
        Me.PB1.TabIndex = 23
        Me.PB1.TabStop = False
        '
        'Pn3
        '
        Me.Pn3.BackColor = System.Drawing.Color.White
        Me.Pn3.Controls.Add(Me.PB3)
        Me.Pn3.Location = New System.Drawing.Point(0, 70)
        Me.Pn3.Name = "Pn3"
        Me.Pn3.Size = New System.Drawing.Size(150, 25)
        Me.Pn3.TabIndex = 38
        '
        'PB3
        '
        Me.PB3.BackColor = System.Drawing.Color.Transparent
        Me.PB3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PB3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PB3.Location = New System.Drawing.Point(0, 0)
        Me.PB3.Name = "PB3"
        Me.PB3.Size = New System.Drawing.Size(150, 24)
        Me.PB3.TabIndex = 35
        Me.PB3.TabStop = False
        '
        'PanelLeftMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Pn1)
        Me.Controls.Add(Me.Pn2)
        Me.Controls.Add(Me.Pn3)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(6, 25)
        Me.Name = "PanelLeftMenu"
        Me.Size = New System.Drawing.Size(170, 100)
        Me.Pn2.ResumeLayout(False)
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pn1.ResumeLayout(False)
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pn3.ResumeLayout(False)
        CType(Me.PB3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pn2 As System.Windows.Forms.Panel
    Friend WithEvents PB2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pn1 As System.Windows.Forms.Panel
    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pn3 As System.Windows.Forms.Panel
    Friend WithEvents PB3 As System.Windows.Forms.PictureBox

End Class
End Namespace
