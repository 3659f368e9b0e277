Namespace App
''' <summary>
''' The command editor of a shell item: a command line, the program picked with Browse, and whether
''' the command is handed the item it runs on ("%1"). OK leaves the command in value.
''' </summary>
Friend NotInheritable Class EditBox
    Inherits Form

    Public Shared ReadOnly Property Instance As EditBox
        Get
            Static m_instance As EditBox = Nothing
            If m_instance Is Nothing Then m_instance = New EditBox
            Return m_instance
        End Get
    End Property

    Public value As String
    Private ReadOnly CommandBox As New TextBox With {.Location = New Point(12, 12), .Width = 300}
    Private ReadOnly ItemBox As New CheckBox With {.Location = New Point(12, 40), .AutoSize = True, .Text = "%1"}
    Private WithEvents ButBrowse As New Button With {.Location = New Point(318, 10), .Text = MineLor.CommonTextProvider.GetText(MineLor.CommonText.Browse)}
    Private WithEvents ButOK As New Button With {.Location = New Point(156, 70), .Text = MineLor.CommonTextProvider.GetText(MineLor.CommonText.OK)}
    Private ReadOnly ButCancel As New Button With {.Location = New Point(237, 70), .Text = MineLor.CommonTextProvider.GetText(MineLor.CommonText.Cancel), .DialogResult = DialogResult.Cancel}
    Private ReadOnly OFD As New OpenFileDialog With {.Filter = "*.exe|*.exe|*.*|*.*"}

    Private Sub New()
        ClientSize = New Size(405, 105)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False : ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Controls.AddRange(New Control() {CommandBox, ItemBox, ButBrowse, ButOK, ButCancel})
        AcceptButton = ButOK : CancelButton = ButCancel
    End Sub

    ''' <summary>
    ''' withItem is how the "%1" box starts.
    ''' </summary>
    Public Function Showbox(ByVal withItem As Boolean) As DialogResult
        ItemBox.Checked = withItem
        Return ShowDialog()
    End Function

    Private Sub ButBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButBrowse.Click
        If OFD.ShowDialog(Me) = DialogResult.OK Then CommandBox.Text = """" & OFD.FileName & """"
    End Sub

    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButOK.Click
        value = CommandBox.Text & If(ItemBox.Checked, " ""%1""", "")
        DialogResult = DialogResult.OK
    End Sub
End Class
End Namespace
