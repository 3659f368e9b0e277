Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SomeWindowsSettingsPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SomeWindowsSettingsPanel))
        Me.WSEFO = New ToolBarData
        Me.TBIntro = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.WSESP = New ToolBarData
        Me.WSESM = New ToolBarData
        Me.WSEVE = New ToolBarData
        Me.WSEIEAO = New ToolBarData
        Me.TC = New c.c.PolicyTabControl
        Me.ButGnr = New System.Windows.Forms.TabPage
        Me.ButFO = New System.Windows.Forms.TabPage
        Me.ButVE = New System.Windows.Forms.TabPage
        Me.ButIEAO = New System.Windows.Forms.TabPage
        Me.ButSM = New System.Windows.Forms.TabPage
        Me.ButSP = New System.Windows.Forms.TabPage
        Me.cmButFullDetailWP = New c.c.ContainerPanel
        Me.TC.SuspendLayout()
        Me.ButGnr.SuspendLayout()
        Me.ButFO.SuspendLayout()
        Me.ButVE.SuspendLayout()
        Me.ButIEAO.SuspendLayout()
        Me.ButSM.SuspendLayout()
        Me.ButSP.SuspendLayout()
        Me.SuspendLayout()
        '
        'WSEFO
        '
        Me.WSEFO.BackColor = System.Drawing.Color.Transparent
        Me.WSEFO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WSEFO.Location = New System.Drawing.Point(3, 3)
        Me.WSEFO.Name = "WSEFO"
        Me.WSEFO.Size = New System.Drawing.Size(561, 492)
        Me.WSEFO.TabIndex = 0
        Me.WSEFO.Text = "Folder Options"
        '
        'TBIntro
        '
        Me.TBIntro.BackColor = System.Drawing.SystemColors.Window
        Me.TBIntro.Location = New System.Drawing.Point(6, 6)
        Me.TBIntro.Multiline = True
        Me.TBIntro.Name = "TBIntro"
        Me.TBIntro.ReadOnly = True
        Me.TBIntro.Size = New System.Drawing.Size(550, 100)
        Me.TBIntro.TabIndex = 0
        Me.TBIntro.Text = resources.GetString("TBIntro.Text")
        '
        'WSESP
        '
        Me.WSESP.BackColor = System.Drawing.Color.Transparent
        Me.WSESP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WSESP.Location = New System.Drawing.Point(3, 3)
        Me.WSESP.Name = "WSESP"
        Me.WSESP.Size = New System.Drawing.Size(561, 492)
        Me.WSESP.TabIndex = 0
        Me.WSESP.Text = "Start Menu"
        '
        'WSESM
        '
        Me.WSESM.BackColor = System.Drawing.Color.Transparent
        Me.WSESM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WSESM.Location = New System.Drawing.Point(3, 3)
        Me.WSESM.Name = "WSESM"
        Me.WSESM.Size = New System.Drawing.Size(561, 492)
        Me.WSESM.TabIndex = 0
        Me.WSESM.Text = "Start Menu classic"
        '
        'WSEVE
        '
        Me.WSEVE.BackColor = System.Drawing.Color.Transparent
        Me.WSEVE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WSEVE.Location = New System.Drawing.Point(3, 3)
        Me.WSEVE.Name = "WSEVE"
        Me.WSEVE.Size = New System.Drawing.Size(561, 492)
        Me.WSEVE.TabIndex = 0
        Me.WSEVE.Text = "Visual Effects"
        '
        'WSEIEAO
        '
        Me.WSEIEAO.BackColor = System.Drawing.Color.Transparent
        Me.WSEIEAO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WSEIEAO.Location = New System.Drawing.Point(3, 3)
        Me.WSEIEAO.Name = "WSEIEAO"
        Me.WSEIEAO.Size = New System.Drawing.Size(561, 492)
        Me.WSEIEAO.TabIndex = 0
        Me.WSEIEAO.Text = "Internet Explorer"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ButGnr)
        Me.TC.Controls.Add(Me.ButFO)
        Me.TC.Controls.Add(Me.ButVE)
        Me.TC.Controls.Add(Me.ButIEAO)
        Me.TC.Controls.Add(Me.ButSM)
        Me.TC.Controls.Add(Me.ButSP)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(575, 530)
        Me.TC.TabIndex = 7
        Me.TC.SetToolCaption(Me.ButGnr, Localization.CommonText.General)
        '
        'ButGnr
        '
        Me.ButGnr.Controls.Add(Me.TBIntro)
        Me.ButGnr.Location = New System.Drawing.Point(4, 28)
        Me.ButGnr.Name = "ButGnr"
        Me.ButGnr.Padding = New System.Windows.Forms.Padding(3)
        Me.ButGnr.Size = New System.Drawing.Size(567, 498)
        Me.ButGnr.TabIndex = 0
        Me.ButGnr.Text = "Chung"
        '
        'ButFO
        '
        Me.ButFO.Controls.Add(Me.WSEFO)
        Me.ButFO.Location = New System.Drawing.Point(4, 28)
        Me.ButFO.Name = "ButFO"
        Me.ButFO.Padding = New System.Windows.Forms.Padding(3)
        Me.ButFO.Size = New System.Drawing.Size(567, 498)
        Me.ButFO.TabIndex = 5
        Me.ButFO.Text = "Folder Options"
        '
        'ButVE
        '
        Me.ButVE.Controls.Add(Me.WSEVE)
        Me.ButVE.Location = New System.Drawing.Point(4, 28)
        Me.ButVE.Name = "ButVE"
        Me.ButVE.Padding = New System.Windows.Forms.Padding(3)
        Me.ButVE.Size = New System.Drawing.Size(567, 498)
        Me.ButVE.TabIndex = 2
        Me.ButVE.Text = "Visual Effects"
        '
        'ButIEAO
        '
        Me.ButIEAO.Controls.Add(Me.WSEIEAO)
        Me.ButIEAO.Location = New System.Drawing.Point(4, 28)
        Me.ButIEAO.Name = "ButIEAO"
        Me.ButIEAO.Padding = New System.Windows.Forms.Padding(3)
        Me.ButIEAO.Size = New System.Drawing.Size(567, 498)
        Me.ButIEAO.TabIndex = 1
        Me.ButIEAO.Text = "Internet Explorer"
        '
        'ButSM
        '
        Me.ButSM.Controls.Add(Me.WSESM)
        Me.ButSM.Location = New System.Drawing.Point(4, 28)
        Me.ButSM.Name = "ButSM"
        Me.ButSM.Padding = New System.Windows.Forms.Padding(3)
        Me.ButSM.Size = New System.Drawing.Size(567, 498)
        Me.ButSM.TabIndex = 3
        Me.ButSM.Text = "Start Menu classic"
        '
        'ButSP
        '
        Me.ButSP.Controls.Add(Me.WSESP)
        Me.ButSP.Location = New System.Drawing.Point(4, 28)
        Me.ButSP.Name = "ButSP"
        Me.ButSP.Padding = New System.Windows.Forms.Padding(3)
        Me.ButSP.Size = New System.Drawing.Size(567, 498)
        Me.ButSP.TabIndex = 4
        Me.ButSP.Text = "Start Menu"
        '
        'PanelSomeWindowsSettings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.Name = "PanelSomeWindowsSettings"
        Me.Size = New System.Drawing.Size(575, 530)
        Me.TC.ResumeLayout(False)
        Me.ButGnr.ResumeLayout(False)
        Me.ButGnr.PerformLayout()
        Me.ButFO.ResumeLayout(False)
        Me.ButVE.ResumeLayout(False)
        Me.ButIEAO.ResumeLayout(False)
        Me.ButSM.ResumeLayout(False)
        Me.ButSP.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents WSEFO As ToolBarData
    Private WithEvents WSESP As ToolBarData
    Private WithEvents WSESM As ToolBarData
    Private WithEvents WSEVE As ToolBarData
    Private WithEvents WSEIEAO As ToolBarData
    Private WithEvents TBIntro As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TC As c.c.PolicyTabControl
    Private WithEvents ButGnr As System.Windows.Forms.TabPage
    Private WithEvents ButFO As System.Windows.Forms.TabPage
    Private WithEvents ButVE As System.Windows.Forms.TabPage
    Private WithEvents ButIEAO As System.Windows.Forms.TabPage
    Private WithEvents ButSM As System.Windows.Forms.TabPage
    Private WithEvents ButSP As System.Windows.Forms.TabPage
    Private WithEvents cmButFullDetailWP As c.c.ContainerPanel

End Class
End Namespace
