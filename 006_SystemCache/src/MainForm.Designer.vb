<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class MainForm
    Inherits BaseForm
    
    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    
    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing"></param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose
        End If
        MyBase.Dispose(disposing)
    End Sub
    
    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Lb = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TB2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TB1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ButOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButClear = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HGInformation = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.HGOptions = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.BackgroundWorker1 = New MineLor.CommonTextProvider
        CType(Me.HGInformation, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.HGInformation.Panel,System.ComponentModel.ISupportInitialize).BeginInit
        Me.HGInformation.Panel.SuspendLayout
        Me.HGInformation.SuspendLayout
        CType(Me.HGOptions, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.HGOptions.Panel,System.ComponentModel.ISupportInitialize).BeginInit
        Me.HGOptions.Panel.SuspendLayout
        Me.HGOptions.SuspendLayout
        Me.SuspendLayout
        '
        'Lb
        '
        Me.Lb.Location = New System.Drawing.Point(124, 3)
        Me.Lb.Name = "Lb"
        Me.Lb.Size = New System.Drawing.Size(76, 52)
        Me.Lb.TabIndex = 1
        Me.Lb.Text = "Current Size"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Peak Size"
        Me.Lb.Values.ExtraText = ""
        Me.Lb.Values.Image = Nothing
        Me.Lb.Values.Text = "Current Size"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Peak Size"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 52)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current Size"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Peak Size"
        Me.Label1.Values.ExtraText = ""
        Me.Label1.Values.Image = Nothing
        Me.Label1.Values.Text = "Current Size"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Peak Size"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(218, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 52)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "KB"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"KB"
        Me.Label4.Values.ExtraText = ""
        Me.Label4.Values.Image = Nothing
        Me.Label4.Values.Text = "KB"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"KB"
        '
        'TB2
        '
        Me.TB2.Location = New System.Drawing.Point(137, 33)
        Me.TB2.Name = "TB2"
        Me.TB2.Size = New System.Drawing.Size(75, 20)
        Me.TB2.TabIndex = 1
        '
        'TB1
        '
        Me.TB1.Location = New System.Drawing.Point(137, 5)
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(75, 20)
        Me.TB1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 52)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "WorkingSet minimum"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WorkingSet maximum"
        Me.Label3.Values.ExtraText = ""
        Me.Label3.Values.Image = Nothing
        Me.Label3.Values.Text = "WorkingSet minimum"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WorkingSet maximum"
        Me.BackgroundWorker1.SetCommonText(Me.ButOK, MineLor.CommonText.Apply)
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(318, 134)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(100, 24)
        Me.ButOK.TabIndex = 2
        Me.ButOK.Text = "Apply"
        Me.ButOK.Values.ExtraText = ""
        Me.ButOK.Values.Image = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOK.Values.Text = "Apply"
        '
        'ButClear
        '
        Me.ButClear.Location = New System.Drawing.Point(318, 163)
        Me.ButClear.Name = "ButClear"
        Me.ButClear.Size = New System.Drawing.Size(100, 24)
        Me.ButClear.TabIndex = 3
        Me.ButClear.Text = "Clear"
        Me.ButClear.Values.ExtraText = ""
        Me.ButClear.Values.Image = Nothing
        Me.ButClear.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButClear.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButClear.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButClear.Values.Text = "Clear"
        '
        'Timer1
        '
        Me.Timer1.Enabled = true
        Me.Timer1.Interval = 1000
        '
        'HGInformation
        '
        Me.BackgroundWorker1.SetCommonText(Me.HGInformation, MineLor.CommonText.Information)
        Me.HGInformation.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HGInformation.HeaderVisibleSecondary = false
        Me.HGInformation.Location = New System.Drawing.Point(12, 12)
        Me.HGInformation.Name = "HGInformation"
        '
        'HGInformation.Panel
        '
        Me.HGInformation.Panel.Controls.Add(Me.Lb)
        Me.HGInformation.Panel.Controls.Add(Me.Label1)
        Me.HGInformation.Size = New System.Drawing.Size(300, 90)
        Me.HGInformation.TabIndex = 6
        Me.HGInformation.Text = "Information"
        Me.HGInformation.ValuesPrimary.Description = ""
        Me.HGInformation.ValuesPrimary.Heading = "Information"
        Me.HGInformation.ValuesPrimary.Image = Nothing
        Me.HGInformation.ValuesSecondary.Description = ""
        Me.HGInformation.ValuesSecondary.Heading = "Description"
        Me.HGInformation.ValuesSecondary.Image = Nothing
        '
        'HGOptions
        '
        Me.BackgroundWorker1.SetCommonText(Me.HGOptions, MineLor.CommonText.Options)
        Me.HGOptions.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HGOptions.HeaderVisibleSecondary = false
        Me.HGOptions.Location = New System.Drawing.Point(12, 110)
        Me.HGOptions.Name = "HGOptions"
        '
        'HGOptions.Panel
        '
        Me.HGOptions.Panel.Controls.Add(Me.Label4)
        Me.HGOptions.Panel.Controls.Add(Me.Label3)
        Me.HGOptions.Panel.Controls.Add(Me.TB1)
        Me.HGOptions.Panel.Controls.Add(Me.TB2)
        Me.HGOptions.Size = New System.Drawing.Size(300, 90)
        Me.HGOptions.TabIndex = 7
        Me.HGOptions.Text = "Options"
        Me.HGOptions.ValuesPrimary.Description = ""
        Me.HGOptions.ValuesPrimary.Heading = "Options"
        Me.HGOptions.ValuesPrimary.Image = Nothing
        Me.HGOptions.ValuesSecondary.Description = ""
        Me.HGOptions.ValuesSecondary.Heading = "Description"
        Me.HGOptions.ValuesSecondary.Image = Nothing
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 214)
        Me.Controls.Add(Me.HGOptions)
        Me.Controls.Add(Me.HGInformation)
        Me.Controls.Add(Me.ButClear)
        Me.Controls.Add(Me.ButOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.FormSettings.RememberLocation = true
        Me.FormSettings.RememberState = true
        Me.MaximizeBox = false
        Me.Name = "MainForm"
        Me.Text = "System Cache"
        CType(Me.HGInformation.Panel,System.ComponentModel.ISupportInitialize).EndInit
        Me.HGInformation.Panel.ResumeLayout(false)
        Me.HGInformation.Panel.PerformLayout
        CType(Me.HGInformation, System.ComponentModel.ISupportInitialize).EndInit
        Me.HGInformation.ResumeLayout(false)
        CType(Me.HGOptions.Panel,System.ComponentModel.ISupportInitialize).EndInit
        Me.HGOptions.Panel.ResumeLayout(false)
        Me.HGOptions.Panel.PerformLayout
        CType(Me.HGOptions, System.ComponentModel.ISupportInitialize).EndInit
        Me.HGOptions.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Private WithEvents TB2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TB1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Lb As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Label3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents ButOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButClear As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Timer1 As System.Windows.Forms.Timer
    Private WithEvents BackgroundWorker1 As MineLor.CommonTextProvider
    Private WithEvents HGInformation As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents HGOptions As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup

End Class
