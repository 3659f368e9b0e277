Namespace WellaLor
Public Class BrowseIcon
    Private Sub Butsl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsl.Click
        Dim i, h As Integer
        If OFD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            TB.Text = OFD.FileName
            IL.Images.Clear()
            LV.Items.Clear()
            If existicon(TB.Text) Then
                While EI(TB.Text, i, h, 0, 1) > 0
                    IL.Images.Add(CStr(i), System.Drawing.Icon.FromHandle(CType(h, IntPtr)))
                    LV.Items.Add(CStr(i)).ImageKey = CStr(i)
                    i += 1
                End While
            End If
        End If
    End Sub

    Private Sub Butok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butok.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Public ReadOnly Property filename()
        Get
            If TB.Text <> "" Then
                If LV.SelectedItems.Count > 0 Then
                    Return TB.Text & "," & LV.SelectedItems(0).Index
                Else
                    Return TB.Text & ",0"
                End If
            Else
                Return ""
            End If
        End Get
    End Property
End Class
End Namespace
