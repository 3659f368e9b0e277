Namespace App

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShellItemEditor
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
        Me.NameBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TBdesc = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CommandBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TBicon = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Lb = New System.Windows.Forms.Label
        Me.Buticon = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butcmd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLanguageManager1 = New MineLor.CommonTextProvider
        Me.SuspendLayout()
        '
        'NameBox
        '
        Me.NameBox.Location = New System.Drawing.Point(91, 3)
        Me.NameBox.Name = "TBname"
        Me.NameBox.Size = New System.Drawing.Size(300, 22)
        Me.NameBox.TabIndex = 37
        '
        'TBdesc
        '
        Me.TBdesc.Location = New System.Drawing.Point(91, 28)
        Me.TBdesc.Name = "TBdesc"
        Me.TBdesc.Size = New System.Drawing.Size(300, 22)
        Me.TBdesc.TabIndex = 38
        '
        'CommandBox
        '
        Me.CommandBox.Location = New System.Drawing.Point(91, 80)
        Me.CommandBox.Name = "TBcmd"
        Me.CommandBox.Size = New System.Drawing.Size(300, 22)
        Me.CommandBox.TabIndex = 40
        '
        'TBicon
        '
        Me.TBicon.Location = New System.Drawing.Point(91, 54)
        Me.TBicon.Name = "TBicon"
        Me.TBicon.Size = New System.Drawing.Size(300, 22)
        Me.TBicon.TabIndex = 42
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "*.*|*.*|*.exe|*.exe"
        '
        'Lb
        '
        Me.Lb.AutoSize = True
        Me.Lb.Location = New System.Drawing.Point(3, 6)
        Me.Lb.Name = "Lb"
        Me.Lb.Size = New System.Drawing.Size(58, 91)
        Me.Lb.TabIndex = 46
        Me.Lb.Text = "Tên" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mô tả" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Biểu tượng" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Command"
        '
        'Buticon
        '
        Me.KryptonLanguageManager1.SetCommonText(Me.Buticon, CType(42, Localization.CommonText))
        Me.KryptonLanguageManager1.SetShowText(Me.Buticon, False)
        Me.Buticon.Location = New System.Drawing.Point(398, 51)
        Me.Buticon.Name = "Buticon"
        Me.Buticon.Size = New System.Drawing.Size(24, 24)
        Me.Buticon.TabIndex = 41
        Me.Buticon.Values.ExtraText = ""
        Me.Buticon.Values.Image = Nothing
        Me.Buticon.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buticon.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buticon.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buticon.Values.Text = ""
        '
        'Butcmd
        '
        Me.KryptonLanguageManager1.SetCommonText(Me.Butcmd, CType(42, Localization.CommonText))
        Me.KryptonLanguageManager1.SetShowText(Me.Butcmd, False)
        Me.Butcmd.Location = New System.Drawing.Point(398, 77)
        Me.Butcmd.Name = "Butcmd"
        Me.Butcmd.Size = New System.Drawing.Size(24, 24)
        Me.Butcmd.TabIndex = 39
        Me.Butcmd.Values.ExtraText = ""
        Me.Butcmd.Values.Image = Nothing
        Me.Butcmd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butcmd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butcmd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butcmd.Values.Text = ""
        '
        'ShellItemEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.NameBox)
        Me.Controls.Add(Me.Lb)
        Me.Controls.Add(Me.Buticon)
        Me.Controls.Add(Me.Butcmd)
        Me.Controls.Add(Me.CommandBox)
        Me.Controls.Add(Me.TBicon)
        Me.Controls.Add(Me.TBdesc)
        Me.Name = "ShellItemEditor"
        Me.Size = New System.Drawing.Size(425, 104)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents NameBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBdesc As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Public WithEvents CommandBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBicon As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Buticon As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butcmd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents Lb As System.Windows.Forms.Label
    Private WithEvents KryptonLanguageManager1 As MineLor.CommonTextProvider

End Class
End Namespace
