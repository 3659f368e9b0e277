' A form that saves, lists, deletes and restores backup files of the program's settings, kept as
' .RTset files in a SettingBackup folder under currentdir. Loading the form first runs
' Reg.detectsetting, which gates the save button, and then detectfile, which rebuilds the list
' from each file's first four lines. Saving and deleting change the folder, and the list is
' refreshed after a save. Loading a backup is refused when its stored setting count differs from
' nos, and needs a confirmation when only its version differs. loadlanguage replaces the captions
' and message texts from a shared language reader.
Namespace WellaLor
Public Class Setting
    Dim l As New List(Of Object)
    Dim RTVersion As String = My.Application.Info.Version.ToString
    ''' <summary>
    ''' Message texts, in order: the completion notice, the count-mismatch notice and the
    ''' version-mismatch question. loadlanguage overwrites them in this same order.
    ''' </summary>
    Dim str() As String = {"Xong rồi", "Số Setting trong tập tin này khác với số Setting của bản {0} hiện tại" & vbCr & "Bạn dùng bản {1} để LOAD nó" _
                           , "Những Setting trong tập tin này không được tạo bởi WellaLor {0}" & vbCr & "Bạn nên dùng bản {1} để LOAD nó" & vbCr & "Nếu bạn vẫn muốn LOAD tập tin này , bấm YES"}
    <Runtime.InteropServices.DllImport("user32.dll")>
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    'Load
    Private Sub Setting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetHicon creates an unmanaged icon handle. The form keeps a clone, so the handle can be
        ' freed with DestroyIcon once the temporary Icon is disposed.
        Dim hIcon As IntPtr = My.Resources.Save.GetHicon
        Using tmpIcon As Drawing.Icon = Drawing.Icon.FromHandle(hIcon)
            Icon = CType(tmpIcon.Clone, Drawing.Icon)
        End Using
        DestroyIcon(hIcon)
        ' If detectsetting throws, the error is reported and saving stays disabled, but the backup
        ' list is still built.
        Try
            Reg.detectsetting()
            Butsave.Enabled = True
        Catch ex As Exception
            MessageBox.Show(Main.loi.Replace("{0}", "SETTING"))
            reportbug("SETTING", ex)
            Butsave.Enabled = False
        End Try
        detectfile()
    End Sub

    Sub detectfile()
        'Detect tên file , note và time
        Dim t As DateTime = My.Computer.Clock.LocalTime
        ' Builds a default file name in the form yyMMddHHmm. Substring(2) keeps the last two
        ' digits of a four-digit year, and each other part is padded to two digits, so month 3
        ' becomes "03".
        TB.Text = String.Concat(CStr(t.Year.ToString.Substring(2)), CStr(t.Month.ToString.PadLeft(2, "0")), CStr(t.Day.ToString.PadLeft(2, "0")), CStr(t.Hour.ToString.PadLeft(2, "0")), CStr(t.Minute.ToString.PadLeft(2, "0")))
        LV.Items.Clear()
        If IO.Directory.Exists(currentdir & "\SettingBackup") Then
            Dim name, addressx As String
            Dim lvi As ListViewItem
            For Each addressx In IO.Directory.GetFiles(currentdir & "\SettingBackup", "*.RTset")
                name = IO.Path.GetFileNameWithoutExtension(addressx)
                lvi = LV.Items.Add(name)

                ' Each backup file begins with four lines, read into subitems 1 to 4. Subitem 1 is
                ' the version and subitem 2 is the setting count, which Butload_Click relies on.
                readlanguage = IO.File.OpenText(addressx)
                lvi.SubItems.Add(readlanguage.ReadLine)
                lvi.SubItems.Add(readlanguage.ReadLine)
                lvi.SubItems.Add(readlanguage.ReadLine)
                lvi.SubItems.Add(readlanguage.ReadLine)
                readlanguage.Close()
                ' Blue marks a backup made by another version. The red check below runs
                ' afterwards, so a count mismatch overrides the blue.
                If lvi.SubItems(1).Text = RTVersion = False Then
                    lvi.ForeColor = Color.Blue
                End If
                Try
                    If lvi.SubItems(2).Text <> nos Then
                        lvi.ForeColor = Color.Red
                    End If
                Catch
                End Try
            Next
        End If
    End Sub

    'save setting
    Private Sub Butsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsave.Click
        If IO.Directory.Exists(currentdir & "\SettingBackup") = False Then IO.Directory.CreateDirectory(currentdir & "\SettingBackup")
        ' The file is named from TB's text, so saving twice with the same name writes to the same
        ' path.
        savesetting(currentdir & "\SettingBackup\" & TB.Text & ".RTset", TBnote.Text)
        detectfile()
    End Sub

    'del setting
    Private Sub Butdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel.Click
        For Each lvi As ListViewItem In LV.SelectedItems
            My.Computer.FileSystem.DeleteFile(currentdir & "\SettingBackup\" & lvi.Text & ".RTset")
            lvi.Remove()
        Next
    End Sub

    'load setting
    Private Sub Butload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butload.Click
        If LV.SelectedItems.Count > 0 Then
            Dim versionSe As String = LV.SelectedItems(0).SubItems(1).Text
            ' CInt throws if the stored count is not numeric.
            Dim nuxxx As Integer = CInt(LV.SelectedItems(0).SubItems(2).Text)
            If nuxxx <> nos Then
                MessageBox.Show(str(1).Replace("{0}", RTVersion).Replace("{1}", versionSe))
            Else
                If versionSe <> RTVersion Then
                    ' The default button is No, so pressing Enter cancels the load.
                    If MessageBox.Show(str(2).Replace("{0}", RTVersion).Replace("{1}", versionSe), "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        loadsetting(currentdir & "\SettingBackup\" & LV.SelectedItems(0).Text & ".RTset")
                        MessageBox.Show(str(0))
                    End If
                Else
                    loadsetting(currentdir & "\SettingBackup\" & LV.SelectedItems(0).Text & ".RTset")
                    MessageBox.Show(str(0))
                End If
            End If
        End If
    End Sub

    'language 
    Public Sub loadlanguage()
        ' Skips ahead to the [SETTINGS] section, case-insensitively, and then skips one more line.
        ' The section must exist, because at the end of the stream ReadLine returns Nothing and
        ' ToUpper then fails.
        Do Until readlanguage.ReadLine.ToUpper = "[SETTINGS]"
        Loop
        readlanguage.ReadLine()

        ' Controls and column headers are typed as Object so that the late-bound .text assignment
        ' works on both. Each one consumes one line of the language file, in this order.
        Dim controlsToTranslate() As Object = {GB1, GB2, LV.Columns(1), LV.Columns(2), LV.Columns(3)}

        For Each o As Object In controlsToTranslate
            o.text = readlanguage.ReadLine.Replace("{ENTER}", xd)
        Next

        Dim i As Integer
        For i = 0 To str.Length - 1
            str(i) = readlanguage.ReadLine.Replace("{ENTER}", xd)
        Next

        Lb.Text = general(0) & xd & xd & general(20)
        LV.Columns(0).Text = general(0)
        LV.Columns(4).Text = general(20)

        ' Places Pn 6 pixels to the right of Lb, following Lb's width after its text changed.
        Pn.Location = New Point(Lb.Location.X + Lb.Width + 6, Pn.Location.Y)

    End Sub
End Class
End Namespace
