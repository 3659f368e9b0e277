<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReplaceControl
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
        Me.EB = New App.Controls.PatternInsertButton
        Me.TBFind = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CBUseRegEx = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TBReplace = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.LReplace = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EB
        '
        Me.EB.Enabled = False
        Me.EB.SetMode(App.Controls.PatternInsertButton.PatternMode.Regex)
        Me.EB.Location = New System.Drawing.Point(222, 3)
        Me.EB.Name = "EB"
        Me.EB.Size = New System.Drawing.Size(24, 24)
        Me.EB.TabIndex = 10
        Me.EB.Text = "..."
        Me.EB.TextObject = Me.TBFind.TextBox
        Me.EB.Values.ExtraText = ""
        Me.EB.Values.Image = Nothing
        Me.EB.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.EB.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.EB.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.EB.Values.Text = "..."
        '
        'TBFind
        '
        Me.TBFind.Location = New System.Drawing.Point(66, 3)
        Me.TBFind.Name = "TBFind"
        Me.TBFind.Size = New System.Drawing.Size(150, 20)
        Me.TBFind.TabIndex = 4
        '
        'CBUseRegEx
        '
        Me.CBUseRegEx.Location = New System.Drawing.Point(3, 67)
        Me.CBUseRegEx.Name = "CBUseRegEx"
        Me.CBUseRegEx.Size = New System.Drawing.Size(160, 20)
        Me.CBUseRegEx.TabIndex = 9
        Me.CBUseRegEx.Text = "Dùng Regular Expression"
        Me.CBUseRegEx.Values.ExtraText = ""
        Me.CBUseRegEx.Values.Image = Nothing
        Me.CBUseRegEx.Values.Text = "Dùng Regular Expression"
        '
        'TBReplace
        '
        Me.TBReplace.Location = New System.Drawing.Point(66, 33)
        Me.TBReplace.Name = "TBReplace"
        Me.TBReplace.Size = New System.Drawing.Size(150, 20)
        Me.TBReplace.TabIndex = 8
        '
        'LReplace
        '
        Me.LReplace.Location = New System.Drawing.Point(3, 3)
        Me.LReplace.Name = "LReplace"
        Me.TableLayoutPanel1.SetRowSpan(Me.LReplace, 2)
        Me.LReplace.Size = New System.Drawing.Size(57, 52)
        Me.LReplace.TabIndex = 7
        Me.LReplace.Text = "Thay thế" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bằng"
        Me.LReplace.Values.ExtraText = ""
        Me.LReplace.Values.Image = Nothing
        Me.LReplace.Values.Text = "Thay thế" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bằng"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.LReplace, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EB, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TBFind, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TBReplace, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(249, 58)
        Me.TableLayoutPanel1.TabIndex = 11
        '
        'ReplaceControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.CBUseRegEx)
        Me.Name = "ReplaceControl"
        Me.Size = New System.Drawing.Size(255, 90)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents EB As App.Controls.PatternInsertButton
    Private WithEvents TBFind As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CBUseRegEx As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TBReplace As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents LReplace As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
