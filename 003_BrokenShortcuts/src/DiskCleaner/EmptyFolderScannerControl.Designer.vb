Namespace DiskCleaner
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmptyFolderScannerControl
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
        Me.pathLabel = New MineLor.CommonTextProvider
        Me.nameColumn = New System.Windows.Forms.ColumnHeader
        Me.zeroFilesRadio = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.emptyOnlyRadio = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.resultsList = New ListView
        Me.SuspendLayout()
        '
        'nameColumn
        '
        Me.pathLabel.SetCommonText(Me.nameColumn, MineLor.CommonText.FolderName)
        Me.nameColumn.Text = "Tên thư mục"
        Me.nameColumn.Width = 600
        '
        'zeroFilesRadio
        '
        Me.zeroFilesRadio.Location = New System.Drawing.Point(3, 26)
        Me.zeroFilesRadio.Name = "RBZero"
        Me.zeroFilesRadio.Size = New System.Drawing.Size(301, 20)
        Me.zeroFilesRadio.TabIndex = 10
        Me.zeroFilesRadio.Text = "Tìm thư mục không có tập tin ( size=0 , chậm hơn )"
        Me.zeroFilesRadio.Values.ExtraText = ""
        Me.zeroFilesRadio.Values.Image = Nothing
        Me.zeroFilesRadio.Values.Text = "Tìm thư mục không có tập tin ( size=0 , chậm hơn )"
        '
        'emptyOnlyRadio
        '
        Me.emptyOnlyRadio.Checked = True
        Me.emptyOnlyRadio.Location = New System.Drawing.Point(3, 3)
        Me.emptyOnlyRadio.Name = "RBEmpty"
        Me.emptyOnlyRadio.Size = New System.Drawing.Size(365, 20)
        Me.emptyOnlyRadio.TabIndex = 9
        Me.emptyOnlyRadio.Text = "Chỉ tìm thư mục rỗng hoàn toàn ( 0 có thư mục con và tập tin )"
        Me.emptyOnlyRadio.Values.ExtraText = ""
        Me.emptyOnlyRadio.Values.Image = Nothing
        Me.emptyOnlyRadio.Values.Text = "Chỉ tìm thư mục rỗng hoàn toàn ( 0 có thư mục con và tập tin )"
        '
        'resultsList
        '
        Me.resultsList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.resultsList.AutoArrange = False
        Me.resultsList.CheckBoxes = True
        Me.resultsList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.nameColumn})
        Me.resultsList.FullRowSelect = True
        Me.resultsList.HideSelection = False
        Me.resultsList.Location = New System.Drawing.Point(3, 49)
        Me.resultsList.Name = "LV"
        Me.resultsList.Size = New System.Drawing.Size(144, 98)
        Me.resultsList.TabIndex = 11
        Me.resultsList.UseCompatibleStateImageBehavior = False
        Me.resultsList.View = System.Windows.Forms.View.Details
        '
        'EmptyFolderScannerControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.resultsList)
        Me.Controls.Add(Me.emptyOnlyRadio)
        Me.Controls.Add(Me.zeroFilesRadio)
        Me.Name = "EmptyFolderScannerControl"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents pathLabel As MineLor.CommonTextProvider
    Private WithEvents zeroFilesRadio As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents emptyOnlyRadio As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents resultsList As ListView
    Private WithEvents nameColumn As System.Windows.Forms.ColumnHeader
End Class
End Namespace
