Partial Class ComponentHostControl2
    Implements IActivatable
    Implements IOptionsPage

    ''' <summary>
    ''' Ticks every row of the no-run file list. Only the check state changes, so the selection used
    ''' by the handlers below stays as it was.
    ''' </summary>
    Private Sub CheckAllFiles(sender As Object, e As EventArgs)
        For Each The_ListViewItem As ListViewItem In lvw_Security_NoRun.Items
            The_ListViewItem.Checked = True
        Next
    End Sub

    Private Sub UncheckAllFiles(sender As Object, e As EventArgs)
        For Each The_ListViewItem As ListViewItem In lvw_Security_NoRun.Items
            The_ListViewItem.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Opens the first selected row using the path in its third column (sub-item index 2). With no
    ''' selection nothing happens. Process.Start passes the path to the shell, so a document opens
    ''' in its associated program.
    ''' </summary>
    Private Sub LaunchSelectedFile(sender As Object, e As EventArgs)
        If lvw_Security_NoRun.SelectedItems.Count > 0 Then
            System.Diagnostics.Process.Start(lvw_Security_NoRun.SelectedItems(0).SubItems(2).Text)
        End If
    End Sub

    ''' <summary>
    ''' Acts only when exactly one row is selected. The path from the third column is wrapped in a
    ''' one-element array because FileActions.SelectFiles takes an array.
    ''' </summary>
    Private Sub ProcessSelectedFile(sender As Object, e As EventArgs)
        If lvw_Security_NoRun.SelectedItems.Count = 1 Then
            Dim FileToExplore(0) As String
            FileToExplore(0) = lvw_Security_NoRun.SelectedItems(0).SubItems(2).Text
            FileActions.SelectFiles(FileToExplore)
        End If
    End Sub

    ''' <summary>
    ''' Returns early when nothing is selected, so no confirmation box appears. On Yes, each
    ''' selected row's file is deleted from the app directory, found by the row's own text, and the
    ''' row is then taken out of the list.
    ''' </summary>
    Private Sub DeleteSelectedFiles(sender As Object, e As EventArgs)
        If lvw_Security_NoRun.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If MessageBox.Show("!!!", "!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            For Each TheItem As ListViewItem In lvw_Security_NoRun.SelectedItems
                System.IO.File.Delete(RegistryHelper2.AppDirectory & "\" & TheItem.Text)
                TheItem.Remove()
            Next
        End If

    End Sub

    ''' <summary>
    ''' Shows the two stored 26-bit flag values as check boxes, where a clear bit means its row is
    ''' checked. Each value becomes a 26-character binary string with the most significant bit
    ''' first, so character 25 - i holds bit i. For example, a stored 5 becomes 23 zeros followed by
    ''' "101", so rows 0 and 2 are unchecked and every other row is checked. Both lists need at
    ''' least 26 items.
    ''' </summary>
    Private Sub LoadFlagsIntoLists()
        Dim i As Integer
        Dim Key_NoRun As Integer
        Dim Bin_Key_NoRun As String
        Dim Bin_Key_Restrict As String
        Dim Key_Restrict As Integer

        ' If the stored value can't be cast to Integer, the Catch path reads it as a byte array
        ' with the low byte first.
        Try
            Key_NoRun = CType(AppSettings.HardwareTweaks.NoRunFlags.GetValue(), Integer)
            Bin_Key_NoRun = Convert.ToString(Key_NoRun, 2)
            Bin_Key_NoRun = Bin_Key_NoRun.PadLeft(26, "0"c)
        Catch
            ' Builds the same 26 characters from bytes. Byte 3 gives its bits padded to 2, and
            ' bytes 2, 1 and 0 give 8 each, so 2 + 24 = 26. The array needs at least four bytes.
            Dim DisallowTempByte() As Byte = AppSettings.HardwareTweaks.NoRunFlags.GetValue()
            Bin_Key_NoRun = Convert.ToString(DisallowTempByte(3), 2).PadLeft(2, "0"c)
            Bin_Key_NoRun = Bin_Key_NoRun & Convert.ToString(DisallowTempByte(2), 2).PadLeft(8, "0"c)
            Bin_Key_NoRun = Bin_Key_NoRun & Convert.ToString(DisallowTempByte(1), 2).PadLeft(8, "0"c)
            Bin_Key_NoRun = Bin_Key_NoRun & Convert.ToString(DisallowTempByte(0), 2).PadLeft(8, "0"c)
        End Try

        ' Row i reads character 25 - i, which is bit i of the value, so row 0 stands for the least
        ' significant bit.
        For i = 0 To 25
            lvw_Security_Allowed.Items(i).Checked = If((Bin_Key_NoRun.Chars(25 - i) = "0"c), True, False)
        Next

        ' Decodes the restrict value the same way, through the same cast-or-bytes choice.
        Try
            Key_Restrict = CType(AppSettings.HardwareTweaks.RestrictRunFlags.GetValue(), Integer)
            Bin_Key_Restrict = Convert.ToString(Key_Restrict, 2)
            Bin_Key_Restrict = Bin_Key_Restrict.PadLeft(26, "0"c)
        Catch
            Dim RestrictRunTemp() As Byte = AppSettings.HardwareTweaks.RestrictRunFlags.GetValue()
            Bin_Key_Restrict = Convert.ToString(RestrictRunTemp(3), 2).PadLeft(2, "0"c)
            Bin_Key_Restrict = Bin_Key_Restrict & Convert.ToString(RestrictRunTemp(2), 2).PadLeft(8, "0"c)
            Bin_Key_Restrict = Bin_Key_Restrict & Convert.ToString(RestrictRunTemp(1), 2).PadLeft(8, "0"c)
            Bin_Key_Restrict = Bin_Key_Restrict & Convert.ToString(RestrictRunTemp(0), 2).PadLeft(8, "0"c)
        End Try

        For i = 0 To 25
            lvw_Security_RestrictRun.Items(i).Checked = If(Bin_Key_Restrict.Chars(25 - i) = "0"c, True, False)
        Next
    End Sub

    ''' <summary>
    ''' Reverses the decoding in LoadFlagsIntoLists. Rows are visited from 25 down to 0 so the
    ''' string is written most significant bit first, and a checked row writes 0. With only rows 0
    ''' and 2 unchecked the string ends in "101" and 5 is stored. Twenty-six bits fit in an Int32,
    ''' so the conversion can't overflow.
    ''' </summary>
    Private Sub SaveFirstListFlags()
        Dim E As System.Text.StringBuilder = New System.Text.StringBuilder
        For i = 25 To 0 Step -1
            If lvw_Security_Allowed.Items(i).Checked = True Then
                E = E.Append("0")
            Else
                E = E.Append("1")
            End If
        Next
        AppSettings.HardwareTweaks.NoRunFlags.SetValue(Convert.ToInt32(E.ToString(), 2))
    End Sub

    ''' <summary>
    ''' Encodes the second list the same way into RestrictRunFlags. It is written as an Integer even
    ''' when it was read as bytes.
    ''' </summary>
    Private Sub SaveSecondListFlags()
        Dim F As System.Text.StringBuilder = New System.Text.StringBuilder
        For i = 25 To 0 Step -1
            If lvw_Security_RestrictRun.Items(i).Checked = True Then
                F = F.Append("0")
            Else
                F = F.Append("1")
            End If
        Next
        AppSettings.HardwareTweaks.RestrictRunFlags.SetValue(Convert.ToInt32(F.ToString(), 2))
    End Sub

    Private Sub CheckAllFirstList(sender As Object, e As EventArgs)
        For Each TheItem As ListViewItem In lvw_Security_Allowed.Items
            TheItem.Checked = True
        Next
    End Sub

    Private Sub UncheckAllFirstList(sender As Object, e As EventArgs)
        For Each TheItem As ListViewItem In lvw_Security_Allowed.Items
            TheItem.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Flips each row, so checked rows become unchecked and unchecked rows become checked.
    ''' </summary>
    Private Sub InvertFirstList(sender As Object, e As EventArgs)
        For Each TheItem As ListViewItem In lvw_Security_Allowed.Items
            TheItem.Checked = Not TheItem.Checked
        Next
    End Sub

    Private Sub CheckAllSecondList(sender As Object, e As EventArgs)
        For Each TheItem As ListViewItem In lvw_Security_RestrictRun.Items
            TheItem.Checked = True
        Next
    End Sub

    Private Sub UncheckAllSecondList(sender As Object, e As EventArgs)
        For Each TheItem As ListViewItem In lvw_Security_RestrictRun.Items
            TheItem.Checked = False
        Next
    End Sub

    Private Sub InvertSecondList(sender As Object, e As EventArgs)
        For Each TheItem As ListViewItem In lvw_Security_RestrictRun.Items
            TheItem.Checked = Not TheItem.Checked
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds both name lists from the value data under the DisallowRun and RestrictRun subkeys
    ''' of the app registry path. Value names are used only to look up the data. If a subkey is
    ''' missing, its list stays empty. Each key is closed once it has been read.
    ''' </summary>
    Private Sub LoadRestrictionLists()

        lvw_Security_DisAllow.Items.Clear()
        lvw_Security_Restrict.Items.Clear()

        Dim Disallow_Key As Microsoft.Win32.RegistryKey
        Dim RestrictRun_Key As Microsoft.Win32.RegistryKey

        Disallow_Key = RegistryHelper.GetKey(RegistryHelper2.AppRegistryPath & "\DisallowRun", False)
        If Not (Disallow_Key Is Nothing) Then
            Dim Disallow_value() As String = Disallow_Key.GetValueNames
            For Each ReSharper_Foreach_Value In Disallow_value
                lvw_Security_DisAllow.Items.Add(Disallow_Key.GetValue(ReSharper_Foreach_Value))
            Next
            Disallow_Key.Close()
        End If

        RestrictRun_Key = RegistryHelper.GetKey(RegistryHelper2.AppRegistryPath & "\RestrictRun", False)

        If Not (RestrictRun_Key Is Nothing) Then
            Dim RestrictRun_value() As String = RestrictRun_Key.GetValueNames
            For Each ReSharper_Foreach_Value In RestrictRun_value
                lvw_Security_Restrict.Items.Add(RestrictRun_Key.GetValue(ReSharper_Foreach_Value))
            Next
            RestrictRun_Key.Close()
        End If
    End Sub

    ''' <summary>
    ''' Adds a blank row and starts label editing at once, so the name is typed in place. BeginEdit
    ''' only takes effect when the list's LabelEdit is enabled.
    ''' </summary>
    Private Sub AddNewDisallowItem(sender As Object, e As EventArgs)
        lvw_Security_DisAllow.Items.Add("").BeginEdit()
    End Sub

    ''' <summary>
    ''' Keeps only the chosen file's name, without its folder. Cancelling the dialog adds nothing.
    ''' </summary>
    Private Sub AddDisallowFromFile(sender As Object, e As EventArgs)
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            lvw_Security_DisAllow.Items.Add(System.IO.Path.GetFileName(OpenFileDialog1.FileName))
        End If
    End Sub

    Private Sub EditDisallowItem(sender As Object, e As EventArgs)
        If lvw_Security_DisAllow.SelectedItems.Count > 0 Then
            lvw_Security_DisAllow.SelectedItems(0).BeginEdit()
        End If
    End Sub

    ''' <summary>
    ''' Removes every selected row. The registry changes only when SaveDisallowList runs.
    ''' </summary>
    Private Sub RemoveDisallowItems(sender As Object, e As EventArgs)
        For Each TheItem As ListViewItem In lvw_Security_DisAllow.SelectedItems
            TheItem.Remove()
        Next
    End Sub

    Private Sub AddRestrictFromFile(sender As Object, e As EventArgs)
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            lvw_Security_Restrict.Items.Add(System.IO.Path.GetFileName(OpenFileDialog1.FileName))
        End If
    End Sub

    ''' <summary>
    ''' Replaces the subkey as a whole. Deleting it first drops any names removed from the list, and
    ''' then each row is written back with its text as both value name and data. Rows with identical
    ''' text end up as a single value.
    ''' </summary>
    Private Sub SaveDisallowList()

        RegistryHelper2.DeleteKey(RegistryHelper2.AppRegistryPath & "\DisallowRun")

        For Each TheListView As ListViewItem In lvw_Security_DisAllow.Items
            RegistryHelper2.SetValue(RegistryHelper2.AppRegistryPath & "\DisallowRun", TheListView.Text, TheListView.Text, False, Nothing)
        Next
    End Sub

    Private Sub AddNewRestrictItem(sender As Object, e As EventArgs)
        lvw_Security_Restrict.Items.Add("").BeginEdit()
    End Sub

    Private Sub EditRestrictItem(sender As Object, e As EventArgs)
        If lvw_Security_Restrict.SelectedItems.Count > 0 Then
            lvw_Security_Restrict.SelectedItems(0).BeginEdit()
        End If
    End Sub

    Private Sub RemoveRestrictItems(sender As Object, e As EventArgs)
        For Each TheItem As ListViewItem In lvw_Security_Restrict.SelectedItems
            TheItem.Remove()
        Next
    End Sub

    ''' <summary>
    ''' Uses the same delete-then-rewrite as SaveDisallowList, for the RestrictRun subkey.
    ''' </summary>
    Private Sub SaveRestrictList()

        RegistryHelper2.DeleteKey(RegistryHelper2.AppRegistryPath & "\RestrictRun")

        For Each TheListView As ListViewItem In lvw_Security_Restrict.Items
            RegistryHelper2.SetValue(RegistryHelper2.AppRegistryPath & "\RestrictRun", TheListView.Text, TheListView.Text, False, Nothing)
        Next
    End Sub

#Region "IActivatable Implementation"
    ''' <summary>
    ''' Meets the IActivatable contract. The body is empty, so the modified flag passed in has no
    ''' effect here.
    ''' </summary>
    Private Sub SetIsModified(ByVal Modified As Boolean) Implements IActivatable.SetIsModified

    End Sub

#End Region

    ''' <summary>
    ''' Puts the full path chosen in the second file dialog into the text box. Cancelling leaves the
    ''' current text unchanged.
    ''' </summary>
    Private Sub BrowseForPath(ByVal Sender As Object, ByVal e As System.EventArgs)
        If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBoxExtWithVariable21.Text = OpenFileDialog2.FileName
        End If
    End Sub

#Region "IOptionsPage Implementation"
    ''' <summary>
    ''' SetConfig and GetConfig are both empty, so PanelState is neither read nor written by this
    ''' panel.
    ''' </summary>
    Private Sub SetConfig(ByVal State As PanelState) Implements IOptionsPage.SetConfig

    End Sub

    Private Sub GetConfig(ByVal State As PanelState) Implements IOptionsPage.GetConfig

    End Sub

    ''' <summary>
    ''' Returns a fixed identifier string for the page.
    ''' </summary>
    Private Function GetPageName() As String Implements IOptionsPage.GetPageName
        Return "WellaLor.PanelSecurity"
    End Function

#End Region

End Class
