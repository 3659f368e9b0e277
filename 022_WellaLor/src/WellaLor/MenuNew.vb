' Lists the file types offered by the Windows New menu by scanning extension keys under the
' Classes registry key, and lets the user enable, disable, add or delete them. detect fills LV and
' the parallel list of key paths in the same order, so an item's Index locates its path. A type is
' disabled by renaming its ShellNew key to ShellNew- and enabled by renaming it back.
Imports Microsoft.Win32

Namespace WellaLor
Public Class MenuNew
    ''' <summary>
    ''' Key paths relative to Classes, one per LV item at the same index; a trailing "-" marks a
    ''' disabled entry.
    ''' </summary>
    Dim list As New List(Of String)
    Dim item As ListViewItem
    ''' <summary>
    ''' False while detect fills LV, so LV_ItemChecked ignores the Checked changes that loading
    ''' itself makes.
    ''' </summary>
    Dim loaded As Boolean
    Private Sub MenuNew_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        detect()
    End Sub

    Private Sub detect()
        Dim rgk As RegistryKey, key As RegistryKey, y As String, t1 As Boolean
        rgk = openkey(hklmsw & "Classes", False)
        LV.Items.Clear() : list.Clear() : loaded = False
        ' Only names starting with "." (extensions) are examined; the loop stops at the first name
        ' starting with "A", and every other name is skipped.
        For Each x In rgk.GetSubKeyNames : Select Case x(0)
                Case "A" : Exit For
                Case "." : t1 = False : If key IsNot Nothing Then key.Close()
                    ' y is the extension's default value, the class name; an extension with an
                    ' empty one, or with no Classes key of that name, is not listed.
                    key = rgk.OpenSubKey(x) : y = key.GetValue("", "")
                    If y = "" Then Continue For
                    If Not haskey(rgk, y) Then Continue For

                    ' Four locations are tried in order: .ext\class\ShellNew,
                    ' .ext\class\ShellNew-, .ext\ShellNew, .ext\ShellNew-; the first holding a
                    ' NullFile or FileName value wins. A missing key makes GetValueNames fail, and
                    ' the empty Catch moves on to the next location.
                    Try
                        For Each ok In key.OpenSubKey(y & "\ShellNew").GetValueNames
                            If ok.ToLower = "nullfile" Or ok.ToLower = "filename" Then
                                item = LV.Items.Add(x)
                                ' The second column shows the default value of the class key.
                                item.SubItems.Add(rgk.OpenSubKey(y).GetValue("", ""))
                                item.Checked = True : list.Add(x & "\" & y & "\ShellNew") : t1 = True : Exit For
                            End If
                        Next : If t1 Then Continue For
                    Catch : End Try
                    Try
                        For Each ok In key.OpenSubKey(y & "\ShellNew-").GetValueNames
                            If ok.ToLower = "nullfile" Or ok.ToLower = "filename" Then
                                item = LV.Items.Add(x)
                                item.SubItems.Add(rgk.OpenSubKey(y).GetValue("", ""))
                                ' A ShellNew- key lists the type unchecked, meaning disabled.
                                item.Checked = False : list.Add(x & "\" & y & "\ShellNew-") : t1 = True : Exit For
                            End If
                        Next : If t1 Then Continue For
                    Catch : End Try
                    Try
                        For Each ok In key.OpenSubKey("ShellNew").GetValueNames
                            If ok.ToLower = "nullfile" Or ok.ToLower = "filename" Then
                                item = LV.Items.Add(x)
                                item.SubItems.Add(rgk.OpenSubKey(y).GetValue("", ""))
                                item.Checked = True : list.Add(x & "\" & "ShellNew") : t1 = True : Exit For
                            End If
                        Next : If t1 Then Continue For
                    Catch : End Try
                    Try
                        For Each ok In key.OpenSubKey("ShellNew-").GetValueNames
                            If ok.ToLower = "nullfile" Or ok.ToLower = "filename" Then
                                item = LV.Items.Add(x)
                                item.SubItems.Add(rgk.OpenSubKey(y).GetValue("", ""))
                                item.Checked = False : list.Add(x & "\" & "ShellNew-") : t1 = True : Exit For
                            End If
                        Next : If t1 Then Continue For
                    Catch : End Try
            End Select
        Next
        If key IsNot Nothing Then key.Close()
        ' From here on, Checked changes come from the user and are written to the registry.
        loaded = True
    End Sub
    Private Shared Function haskey(ByVal parent As RegistryKey, ByVal name As String) As Boolean
        ' OpenSubKey returns Nothing for a missing key, so the result tells whether the key
        ' exists; Using closes it again.
        Using k As RegistryKey = parent.OpenSubKey(name)
            Return k IsNot Nothing
        End Using
    End Function
    Private Sub Butdel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butdel.Click
        Dim reg As RegistryKey, y As Integer
        reg = openkey(hklmsw & "Classes")
        For Each item In LV.SelectedItems
            y = item.Index
            ' Removing the path and the item together keeps list and LV aligned by index.
            reg.DeleteSubKey(list(y)) : list.RemoveAt(y) : item.Remove()
        Next
    End Sub
    Private Sub LV_ItemChecked(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles LV.ItemChecked
        If Not loaded Then Exit Sub
        Dim rgk As RegistryKey, key As RegistryKey, ind As Integer, y As String, ok As RegistryKey
        rgk = openkey(hklmsw & "Classes") : ind = e.Item.Index : y = list(ind)
        key = rgk.OpenSubKey(list(ind))
        ' Example: unchecking turns ".txt\ShellNew" into ".txt\ShellNew-", and checking strips
        ' that last character off again.
        If e.Item.Checked Then : list(ind) = list(ind).Substring(0, list(ind).Length - 1)
        Else : list(ind) += "-" : End If : ok = rgk.CreateSubKey(list(ind))
        ' Only values are copied to the new key before the old key y is deleted, so the rename
        ' carries over what the ShellNew key holds as values.
        For Each va In key.GetValueNames : ok.SetValue(va, key.GetValue(va)) : Next
        ok.Close() : key.Close()
        rgk.DeleteSubKey(y)
        rgk.Close()
    End Sub

    Private Sub Butadd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butadd.Click
        ' Comparing with "" is true for any non-empty text.
        If TB.Text > "" Then
            ' The text is taken without the leading dot, and SetValue creates the keys as needed.
            ' detect then lists the type only if the extension's default value names an existing
            ' class key.
            My.Computer.Registry.SetValue(hklmsw & "Classes\." & TB.Text & "\shellnew", "nullfile", "")
            detect()
        End If

    End Sub
End Class
End Namespace
