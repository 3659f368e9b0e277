<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExplorerItemSelectorForm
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
        Me.ButOK = New System.Windows.Forms.Button
        Me.TBWildcard = New System.Windows.Forms.TextBox
        Me.TBRegEx = New System.Windows.Forms.TextBox
        Me.RBRegEx = New System.Windows.Forms.RadioButton
        Me.RBWildcard = New System.Windows.Forms.RadioButton
        Me.CBAutoRefresh = New System.Windows.Forms.CheckBox
        Me.BRefresh = New System.Windows.Forms.Button
        Me.CBRevert = New System.Windows.Forms.CheckBox
        Me.LSimple = New System.Windows.Forms.Label
        Me.TBStartWith = New System.Windows.Forms.TextBox
        Me.TBEndWith = New System.Windows.Forms.TextBox
        Me.TBContain = New System.Windows.Forms.TextBox
        Me.CBIgnoreCase = New System.Windows.Forms.CheckBox
        Me.RBSimple = New System.Windows.Forms.RadioButton
        Me.RBAdvanced = New System.Windows.Forms.RadioButton
        Me.PAdvanced = New System.Windows.Forms.Panel
        Me.BRegEx = New System.Windows.Forms.Button
        Me.PSimple = New System.Windows.Forms.Panel
        Me.LLbReload = New System.Windows.Forms.LinkLabel
        Me.TBError = New System.Windows.Forms.TextBox
        Me.CSArrange = New System.Windows.Forms.ContextMenu
        Me.CBWordCharacter = New System.Windows.Forms.MenuItem
        Me.CBNonWordCharacter = New System.Windows.Forms.MenuItem
        Me.CBWhitespaceCharacter = New System.Windows.Forms.MenuItem
        Me.CBNonWhitespaceCharacter = New System.Windows.Forms.MenuItem
        Me.CBDigitCharacter = New System.Windows.Forms.MenuItem
        Me.CBNonDigitCharacter = New System.Windows.Forms.MenuItem
        Me.CBWordBorder = New System.Windows.Forms.MenuItem
        Me.CBGroupCharacter = New System.Windows.Forms.MenuItem
        Me.CBNonGroupCharacter = New System.Windows.Forms.MenuItem
        Me.CBRangeCharacter = New System.Windows.Forms.MenuItem
        Me.CommandSet = New MineLor.CommonTextProvider
        Me.PAdvanced.SuspendLayout()
        Me.PSimple.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButOK
        '
        Me.CommandSet.SetCommonText(Me.ButOK, CType(41, MineLor.CommonText))
        Me.ButOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButOK.Location = New System.Drawing.Point(143, 219)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(100, 23)
        Me.ButOK.TabIndex = 0
        Me.ButOK.Text = "OK"
        Me.ButOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'TBWildcard
        '
        Me.TBWildcard.Location = New System.Drawing.Point(3, 19)
        Me.TBWildcard.Name = "TBWildcard"
        Me.TBWildcard.Size = New System.Drawing.Size(250, 20)
        Me.TBWildcard.TabIndex = 1
        '
        'TBRegEx
        '
        Me.TBRegEx.HideSelection = False
        Me.TBRegEx.Location = New System.Drawing.Point(3, 68)
        Me.TBRegEx.Name = "TBRegEx"
        Me.TBRegEx.Size = New System.Drawing.Size(250, 20)
        Me.TBRegEx.TabIndex = 2
        '
        'RBRegEx
        '
        Me.RBRegEx.AutoSize = True
        Me.RBRegEx.Location = New System.Drawing.Point(3, 45)
        Me.RBRegEx.Name = "RBRegEx"
        Me.RBRegEx.Size = New System.Drawing.Size(116, 17)
        Me.RBRegEx.TabIndex = 1
        Me.RBRegEx.Text = "Regular Expression"
        Me.RBRegEx.UseVisualStyleBackColor = True
        '
        'RBWildcard
        '
        Me.RBWildcard.AutoSize = True
        Me.RBWildcard.Location = New System.Drawing.Point(3, 0)
        Me.RBWildcard.Name = "RBWildcard"
        Me.RBWildcard.Size = New System.Drawing.Size(67, 17)
        Me.RBWildcard.TabIndex = 0
        Me.RBWildcard.Text = "Wildcard"
        Me.RBWildcard.UseVisualStyleBackColor = True
        '
        'CBAutoRefresh
        '
        Me.CBAutoRefresh.AutoSize = True
        Me.CBAutoRefresh.Location = New System.Drawing.Point(12, 146)
        Me.CBAutoRefresh.Name = "CBAutoRefresh"
        Me.CBAutoRefresh.Size = New System.Drawing.Size(106, 17)
        Me.CBAutoRefresh.TabIndex = 7
        Me.CBAutoRefresh.Text = "Tự động làm tươi"
        Me.CBAutoRefresh.UseVisualStyleBackColor = True
        '
        'BRefresh
        '
        Me.CommandSet.SetCommonText(Me.BRefresh, CType(52, MineLor.CommonText))
        Me.BRefresh.Location = New System.Drawing.Point(37, 219)
        Me.BRefresh.Name = "BRefresh"
        Me.BRefresh.Size = New System.Drawing.Size(100, 23)
        Me.BRefresh.TabIndex = 8
        Me.BRefresh.Text = "Refresh"
        Me.BRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BRefresh.UseVisualStyleBackColor = True
        '
        'CBRevert
        '
        Me.CBRevert.AutoSize = True
        Me.CBRevert.Location = New System.Drawing.Point(12, 169)
        Me.CBRevert.Name = "CBRevert"
        Me.CBRevert.Size = New System.Drawing.Size(177, 17)
        Me.CBRevert.TabIndex = 9
        Me.CBRevert.Text = "Đảo ngược các item được chọn"
        Me.CBRevert.UseVisualStyleBackColor = True
        '
        'LSimple
        '
        Me.LSimple.AutoSize = True
        Me.LSimple.Location = New System.Drawing.Point(8, 10)
        Me.LSimple.Name = "LSimple"
        Me.LSimple.Size = New System.Drawing.Size(51, 65)
        Me.LSimple.TabIndex = 1
        Me.LSimple.Text = "Start with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "End with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Contain"
        '
        'TBStartWith
        '
        Me.TBStartWith.Location = New System.Drawing.Point(65, 7)
        Me.TBStartWith.Name = "TBStartWith"
        Me.TBStartWith.Size = New System.Drawing.Size(175, 20)
        Me.TBStartWith.TabIndex = 2
        '
        'TBEndWith
        '
        Me.TBEndWith.Location = New System.Drawing.Point(65, 33)
        Me.TBEndWith.Name = "TBEndWith"
        Me.TBEndWith.Size = New System.Drawing.Size(175, 20)
        Me.TBEndWith.TabIndex = 3
        '
        'TBContain
        '
        Me.TBContain.Location = New System.Drawing.Point(65, 59)
        Me.TBContain.Name = "TBContain"
        Me.TBContain.Size = New System.Drawing.Size(175, 20)
        Me.TBContain.TabIndex = 4
        '
        'CBIgnoreCase
        '
        Me.CBIgnoreCase.AutoSize = True
        Me.CBIgnoreCase.Location = New System.Drawing.Point(12, 123)
        Me.CBIgnoreCase.Name = "CBIgnoreCase"
        Me.CBIgnoreCase.Size = New System.Drawing.Size(165, 17)
        Me.CBIgnoreCase.TabIndex = 5
        Me.CBIgnoreCase.Text = "0 phân biệt chữ hoa / thường"
        Me.CBIgnoreCase.UseVisualStyleBackColor = True
        '
        'RBSimple
        '
        Me.RBSimple.AutoSize = True
        Me.CommandSet.SetCommonText(Me.RBSimple, CType(64, MineLor.CommonText))
        Me.RBSimple.Location = New System.Drawing.Point(165, 3)
        Me.RBSimple.Name = "RBSimple"
        Me.RBSimple.Size = New System.Drawing.Size(68, 17)
        Me.RBSimple.TabIndex = 2
        Me.RBSimple.Text = "Đơn giản"
        Me.RBSimple.UseVisualStyleBackColor = True
        '
        'RBAdvanced
        '
        Me.RBAdvanced.AutoSize = True
        Me.CommandSet.SetCommonText(Me.RBAdvanced, CType(2, MineLor.CommonText))
        Me.RBAdvanced.Location = New System.Drawing.Point(56, 3)
        Me.RBAdvanced.Name = "RBAdvanced"
        Me.RBAdvanced.Size = New System.Drawing.Size(81, 17)
        Me.RBAdvanced.TabIndex = 1
        Me.RBAdvanced.Text = "Chuyên sâu"
        Me.RBAdvanced.UseVisualStyleBackColor = True
        '
        'PAdvanced
        '
        Me.PAdvanced.Controls.Add(Me.BRegEx)
        Me.PAdvanced.Controls.Add(Me.RBWildcard)
        Me.PAdvanced.Controls.Add(Me.TBWildcard)
        Me.PAdvanced.Controls.Add(Me.RBRegEx)
        Me.PAdvanced.Controls.Add(Me.TBRegEx)
        Me.PAdvanced.Location = New System.Drawing.Point(12, 24)
        Me.PAdvanced.Name = "PAdvanced"
        Me.PAdvanced.Size = New System.Drawing.Size(260, 90)
        Me.PAdvanced.TabIndex = 3
        '
        'BRegEx
        '
        Me.CommandSet.SetCommonText(Me.BRegEx, CType(42, MineLor.CommonText))
        Me.CommandSet.SetShowText(Me.BRegEx, False)
        Me.BRegEx.Location = New System.Drawing.Point(125, 42)
        Me.BRegEx.Name = "BRegEx"
        Me.BRegEx.Size = New System.Drawing.Size(25, 23)
        Me.BRegEx.TabIndex = 3
        Me.BRegEx.UseVisualStyleBackColor = True
        '
        'PSimple
        '
        Me.PSimple.Controls.Add(Me.TBContain)
        Me.PSimple.Controls.Add(Me.LSimple)
        Me.PSimple.Controls.Add(Me.TBEndWith)
        Me.PSimple.Controls.Add(Me.TBStartWith)
        Me.PSimple.Location = New System.Drawing.Point(12, 24)
        Me.PSimple.Name = "PSimple"
        Me.PSimple.Size = New System.Drawing.Size(260, 90)
        Me.PSimple.TabIndex = 4
        '
        'LLbReload
        '
        Me.LLbReload.AutoSize = True
        Me.LLbReload.Location = New System.Drawing.Point(12, 189)
        Me.LLbReload.Name = "LLbReload"
        Me.LLbReload.Size = New System.Drawing.Size(269, 13)
        Me.LLbReload.TabIndex = 10
        Me.LLbReload.TabStop = True
        Me.LLbReload.Text = "Nạp lại các item đang được chọn trong của sổ Explorer"
        '
        'TBError
        '
        Me.TBError.BackColor = System.Drawing.SystemColors.Window
        Me.TBError.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TBError.Location = New System.Drawing.Point(0, 254)
        Me.TBError.Name = "TBError"
        Me.TBError.ReadOnly = True
        Me.TBError.Size = New System.Drawing.Size(294, 20)
        Me.TBError.TabIndex = 11
        '
        'CSArrange
        '
        Me.CSArrange.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.CBWordCharacter, Me.CBNonWordCharacter, Me.CBWhitespaceCharacter, Me.CBNonWhitespaceCharacter, Me.CBDigitCharacter, Me.CBNonDigitCharacter, Me.CBWordBorder, Me.CBGroupCharacter, Me.CBNonGroupCharacter, Me.CBRangeCharacter})
        '
        'CBWordCharacter
        '
        Me.CBWordCharacter.Index = 0
        Me.CBWordCharacter.Text = "Word character"
        '
        'CBNonWordCharacter
        '
        Me.CBNonWordCharacter.Index = 1
        Me.CBNonWordCharacter.Text = "Non-Word character"
        '
        'CBWhitespaceCharacter
        '
        Me.CBWhitespaceCharacter.Index = 2
        Me.CBWhitespaceCharacter.Text = "Whitespace character"
        '
        'CBNonWhitespaceCharacter
        '
        Me.CBNonWhitespaceCharacter.Index = 3
        Me.CBNonWhitespaceCharacter.Text = "Non-Whitespace character"
        '
        'CBDigitCharacter
        '
        Me.CBDigitCharacter.Index = 4
        Me.CBDigitCharacter.Text = "Digit character"
        '
        'CBNonDigitCharacter
        '
        Me.CBNonDigitCharacter.Index = 5
        Me.CBNonDigitCharacter.Text = "Non-Digit character"
        '
        'CBWordBorder
        '
        Me.CBWordBorder.Index = 6
        Me.CBWordBorder.Text = "Word border"
        '
        'CBGroupCharacter
        '
        Me.CBGroupCharacter.Index = 7
        Me.CBGroupCharacter.Text = "Character in group"
        '
        'CBNonGroupCharacter
        '
        Me.CBNonGroupCharacter.Index = 8
        Me.CBNonGroupCharacter.Text = "Character not in group"
        '
        'CBRangeCharacter
        '
        Me.CBRangeCharacter.Index = 9
        Me.CBRangeCharacter.Text = "Character in ranges"
        '
        'ExplorerItemSelector
        '
        Me.AcceptButton = Me.BRefresh
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButOK
        Me.ClientSize = New System.Drawing.Size(294, 274)
        Me.Controls.Add(Me.TBError)
        Me.Controls.Add(Me.LLbReload)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.RBSimple)
        Me.Controls.Add(Me.CBIgnoreCase)
        Me.Controls.Add(Me.CBAutoRefresh)
        Me.Controls.Add(Me.BRefresh)
        Me.Controls.Add(Me.RBAdvanced)
        Me.Controls.Add(Me.CBRevert)
        Me.Controls.Add(Me.PAdvanced)
        Me.Controls.Add(Me.PSimple)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ExplorerItemSelector"
        Me.ShowIcon = False
        Me.Text = "Select items"
        Me.TopMost = True
        Me.PAdvanced.ResumeLayout(False)
        Me.PAdvanced.PerformLayout()
        Me.PSimple.ResumeLayout(False)
        Me.PSimple.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ButOK As System.Windows.Forms.Button
    Private WithEvents TBWildcard As System.Windows.Forms.TextBox
    Private WithEvents TBRegEx As System.Windows.Forms.TextBox
    Private WithEvents RBRegEx As System.Windows.Forms.RadioButton
    Private WithEvents RBWildcard As System.Windows.Forms.RadioButton
    Private WithEvents CBRevert As System.Windows.Forms.CheckBox
    Private WithEvents CBAutoRefresh As System.Windows.Forms.CheckBox
    Private WithEvents BRefresh As System.Windows.Forms.Button
    Private WithEvents LSimple As System.Windows.Forms.Label
    Private WithEvents TBStartWith As System.Windows.Forms.TextBox
    Private WithEvents TBEndWith As System.Windows.Forms.TextBox
    Private WithEvents TBContain As System.Windows.Forms.TextBox
    Private WithEvents RBSimple As System.Windows.Forms.RadioButton
    Private WithEvents RBAdvanced As System.Windows.Forms.RadioButton
    Private WithEvents PAdvanced As System.Windows.Forms.Panel
    Private WithEvents BRegEx As System.Windows.Forms.Button
    Private WithEvents PSimple As System.Windows.Forms.Panel
    Private WithEvents LLbReload As System.Windows.Forms.LinkLabel
    Private WithEvents CBIgnoreCase As System.Windows.Forms.CheckBox
    Private WithEvents TBError As System.Windows.Forms.TextBox
    Private WithEvents CSArrange As System.Windows.Forms.ContextMenu
    Private WithEvents CBWordCharacter As System.Windows.Forms.MenuItem
    Private WithEvents CBNonWordCharacter As System.Windows.Forms.MenuItem
    Private WithEvents CBWhitespaceCharacter As System.Windows.Forms.MenuItem
    Private WithEvents CBNonWhitespaceCharacter As System.Windows.Forms.MenuItem
    Private WithEvents CBDigitCharacter As System.Windows.Forms.MenuItem
    Private WithEvents CBNonDigitCharacter As System.Windows.Forms.MenuItem
    Private WithEvents CBWordBorder As System.Windows.Forms.MenuItem
    Private WithEvents CBGroupCharacter As System.Windows.Forms.MenuItem
    Private WithEvents CBNonGroupCharacter As System.Windows.Forms.MenuItem
    Private WithEvents CBRangeCharacter As System.Windows.Forms.MenuItem
    Private WithEvents CommandSet As MineLor.CommonTextProvider
End Class
