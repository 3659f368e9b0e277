Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlaceBar
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PlaceBar))
        Me.Lb = New System.Windows.Forms.Label
        Me.CbBpb0 = New System.Windows.Forms.ComboBox
        Me.CbBpb1 = New System.Windows.Forms.ComboBox
        Me.CbBpb2 = New System.Windows.Forms.ComboBox
        Me.CbBpb3 = New System.Windows.Forms.ComboBox
        Me.CbBpb4 = New System.Windows.Forms.ComboBox
        Me.ButPbOK = New System.Windows.Forms.Button
        Me.Butreset = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Lb
        '
        Me.Lb.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lb.Location = New System.Drawing.Point(0, 0)
        Me.Lb.Name = "Lb"
        Me.Lb.Size = New System.Drawing.Size(281, 105)
        Me.Lb.TabIndex = 0
        Me.Lb.Text = resources.GetString("Lb.Text")
        '
        'CbBpb0
        '
        Me.CbBpb0.FormattingEnabled = True
        Me.CbBpb0.Items.AddRange(New Object() {"Desktop", "Favorites", "My Documents", "My Music", "My Video", "My Computer", "Network Neighborhood", "History", "My Pictures", "Recent Documents", "Shared Documents", "Shared Music", "Shared Video", "Nothing"})
        Me.CbBpb0.Location = New System.Drawing.Point(12, 108)
        Me.CbBpb0.Name = "CbBpb0"
        Me.CbBpb0.Size = New System.Drawing.Size(220, 21)
        Me.CbBpb0.TabIndex = 1
        '
        'CbBpb1
        '
        Me.CbBpb1.FormattingEnabled = True
        Me.CbBpb1.Items.AddRange(New Object() {"Desktop", "Favorites", "My Documents", "My Music", "My Video", "My Computer", "Network Neighborhood", "History", "My Pictures", "Recent Documents", "Shared Documents", "Shared Music", "Shared Video", "Nothing"})
        Me.CbBpb1.Location = New System.Drawing.Point(12, 142)
        Me.CbBpb1.Name = "CbBpb1"
        Me.CbBpb1.Size = New System.Drawing.Size(220, 21)
        Me.CbBpb1.TabIndex = 2
        '
        'CbBpb2
        '
        Me.CbBpb2.FormattingEnabled = True
        Me.CbBpb2.Items.AddRange(New Object() {"Desktop", "Favorites", "My Documents", "My Music", "My Video", "My Computer", "Network Neighborhood", "History", "My Pictures", "Recent Documents", "Shared Documents", "Shared Music", "Shared Video", "Nothing"})
        Me.CbBpb2.Location = New System.Drawing.Point(12, 176)
        Me.CbBpb2.Name = "CbBpb2"
        Me.CbBpb2.Size = New System.Drawing.Size(220, 21)
        Me.CbBpb2.TabIndex = 3
        '
        'CbBpb3
        '
        Me.CbBpb3.FormattingEnabled = True
        Me.CbBpb3.Items.AddRange(New Object() {"Desktop", "Favorites", "My Documents", "My Music", "My Video", "My Computer", "Network Neighborhood", "History", "My Pictures", "Recent Documents", "Shared Documents", "Shared Music", "Shared Video", "Nothing"})
        Me.CbBpb3.Location = New System.Drawing.Point(12, 210)
        Me.CbBpb3.Name = "CbBpb3"
        Me.CbBpb3.Size = New System.Drawing.Size(220, 21)
        Me.CbBpb3.TabIndex = 4
        '
        'CbBpb4
        '
        Me.CbBpb4.FormattingEnabled = True
        Me.CbBpb4.Items.AddRange(New Object() {"Desktop", "Favorites", "My Documents", "My Music", "My Video", "My Computer", "Network Neighborhood", "History", "My Pictures", "Recent Documents", "Shared Documents", "Shared Music", "Shared Video", "Nothing"})
        Me.CbBpb4.Location = New System.Drawing.Point(12, 244)
        Me.CbBpb4.Name = "CbBpb4"
        Me.CbBpb4.Size = New System.Drawing.Size(220, 21)
        Me.CbBpb4.TabIndex = 5
        '
        'ButPbOK
        '
        Me.ButPbOK.Image = My.Resources.Resources.OK
        Me.ButPbOK.Location = New System.Drawing.Point(245, 157)
        Me.ButPbOK.Name = "ButPbOK"
        Me.ButPbOK.Size = New System.Drawing.Size(24, 24)
        Me.ButPbOK.TabIndex = 6
        Me.ButPbOK.UseVisualStyleBackColor = True
        '
        'Butreset
        '
        Me.Butreset.Image = My.Resources.Resources.Refresh
        Me.Butreset.Location = New System.Drawing.Point(245, 187)
        Me.Butreset.Name = "Butreset"
        Me.Butreset.Size = New System.Drawing.Size(24, 24)
        Me.Butreset.TabIndex = 7
        Me.Butreset.UseVisualStyleBackColor = True
        '
        'PlaceBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(281, 280)
        Me.Controls.Add(Me.Butreset)
        Me.Controls.Add(Me.ButPbOK)
        Me.Controls.Add(Me.CbBpb4)
        Me.Controls.Add(Me.CbBpb3)
        Me.Controls.Add(Me.CbBpb2)
        Me.Controls.Add(Me.CbBpb1)
        Me.Controls.Add(Me.CbBpb0)
        Me.Controls.Add(Me.Lb)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PlaceBar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Places Bar"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lb As System.Windows.Forms.Label
    Friend WithEvents CbBpb0 As System.Windows.Forms.ComboBox
    Friend WithEvents CbBpb1 As System.Windows.Forms.ComboBox
    Friend WithEvents CbBpb2 As System.Windows.Forms.ComboBox
    Friend WithEvents CbBpb3 As System.Windows.Forms.ComboBox
    Friend WithEvents CbBpb4 As System.Windows.Forms.ComboBox
    Friend WithEvents ButPbOK As System.Windows.Forms.Button
    Friend WithEvents Butreset As System.Windows.Forms.Button
End Class
End Namespace
