Imports Microsoft.Win32
Imports System.IO

Partial Friend NotInheritable Class ComponentHostControl2
    ''' <summary>
    ''' This stays False while the list is rebuilt, so OnItemChecked ignores the Checked changes
    ''' made by filling it.
    ''' </summary>
    Private cplListReady As Boolean

    ''' <summary>
    ''' Lists the .cpl files in the system folder first, then the applets registered under Cpls.
    ''' Checked means allowed: a value named after the file under DisallowedCplKey marks the applet
    ''' as blocked.
    ''' </summary>
    Private Sub LoadControlPanelItems()
        'Start with empty state
        cplListView.BeginUpdate()
        cplListView.Items.Clear()
        Me.cplImageList.Images.Clear()
        cplListReady = False

        For Each fil As String In System.IO.Directory.GetFiles(RegistryHelper2.SystemFolder, "*.cpl", SearchOption.TopDirectoryOnly)
            Dim fileName As String = Path.GetFileName(fil)
            Dim item1 As ListViewItem = Me.cplListView.Items.Add(fileName)

            item1.SubItems.Add(FileVersionInfo.GetVersionInfo(fil).FileDescription)
            item1.SubItems.Add(fil)

            If RegistryHelper.ValueExists(RegistryHelper2.DisallowedCplKey, fileName) Then
                item1.Checked = False
            Else
                item1.Checked = True
            End If

            Dim ic As Icon = Icon.ExtractAssociatedIcon(fil)
            If ic IsNot Nothing Then
                Try
                    ' The file name is the image key. If adding the icon fails, the item is shown
                    ' without an image.
                    Me.cplImageList.Images.Add(fileName, ic)
                    item1.ImageKey = fileName
                Catch
                End Try
                ic.Dispose()
            End If 'icon null check
        Next 'applist as iterator

        Dim regCP As String = String.Concat(RegistryHelper2.UserSoftwareRoot, "Microsoft\Windows\CurrentVersion\Control Panel\Cpls")
        Dim regCPkey As RegistryKey = RegistryHelper.OpenKey(regCP, False)

        If regCPkey IsNot Nothing Then
            For Each valuename As String In regCPkey.GetValueNames
                ' Registered entries whose value does not name an existing file are skipped.
                Dim fil As String = CStr(RegistryHelper2.ReadValue(regCP, valuename, ""))
                If File.Exists(fil) Then
                    Dim fileName As String = Path.GetFileName(fil)
                    Dim item2 As ListViewItem = Me.cplListView.Items.Add(fileName)
                    item2.SubItems.Add(FileVersionInfo.GetVersionInfo(fil).FileDescription)
                    item2.SubItems.Add(fil)

                    If RegistryHelper.ValueExists(RegistryHelper2.DisallowedCplKey, Path.GetFileName(fil)) Then
                        item2.Checked = False
                    Else
                        item2.Checked = True
                    End If

                    Dim ic2 As Icon = Icon.ExtractAssociatedIcon(fil)
                    If ic2 IsNot Nothing Then
                        Try
                            Me.cplImageList.Images.Add(fileName, ic2)
                            item2.ImageKey = fileName
                        Catch
                        End Try
                        ic2.Dispose()
                    End If 'icon NULL check
                End If
            Next 'applist as Iterator
            regCPkey.Close()
        End If ' REGCPkey Null check

        cplListReady = True
        cplListView.EndUpdate()
    End Sub

    ''' <summary>
    ''' The item text is the file name, the same name used when the list is read. Checking an item
    ''' removes its disallow value, and unchecking writes an empty value under that name.
    ''' </summary>
    Private Sub OnItemChecked(sender As System.Object, e As System.Windows.Forms.ItemCheckedEventArgs)
        If cplListReady Then
            If e.Item.Checked Then
                'if being checked
                RegistryHelper2.DeleteValue(RegistryHelper2.DisallowedCplKey, e.Item.Text)
            Else
                RegistryHelper2.WriteValue(RegistryHelper2.DisallowedCplKey, e.Item.Text, "", False, Nothing)
            End If
        End If
    End Sub

End Class
