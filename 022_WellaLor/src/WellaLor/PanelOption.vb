Namespace WellaLor
''' <summary>
''' The program's own options (Reg.bg, animate, sound, language), and the way to the settings
''' backups (Setting) and to About.
''' </summary>
Public Class PanelOption
    Inherits System.Windows.Forms.UserControl

    Public GBoption As New GroupBox, Lblanguage As New Label
    Public WithEvents CBbg As New CheckBox, CBanimate As New CheckBox, CBsound As New CheckBox
    Public TBbg As New TextBox, CbBlanguage As New ComboBox
    Public WithEvents Butbgsl As New System.Windows.Forms.Button, Butlanguage As New System.Windows.Forms.Button
    Public WithEvents LLbsetting As New LinkLabel, LLbabout As New LinkLabel
    Private OFD As New OpenFileDialog

    Public Sub New()
        SuspendLayout()
        GBoption.Text = "Tùy chọn" : GBoption.SetBounds(10, 10, 490, 200)
        CBbg.Name = "CBbg" : CBbg.Text = "Ảnh nền" : CBbg.SetBounds(15, 25, 100, 24)
        TBbg.SetBounds(120, 27, 300, 20)
        Butbgsl.Name = "Butbgsl" : Butbgsl.Text = "..." : Butbgsl.SetBounds(425, 25, 30, 23)
        CBanimate.Name = "CBanimate" : CBanimate.Text = "Hiệu ứng khi mở menu" : CBanimate.SetBounds(15, 60, 300, 24)
        CBsound.Name = "CBsound" : CBsound.Text = "Âm thanh" : CBsound.SetBounds(15, 90, 300, 24)
        Lblanguage.Text = "Ngôn ngữ ( có tác dụng khi chạy lại )" : Lblanguage.SetBounds(15, 125, 200, 20)
        CbBlanguage.DropDownStyle = ComboBoxStyle.DropDownList : CbBlanguage.SetBounds(220, 122, 150, 21)
        Butlanguage.Name = "Butlanguage" : Butlanguage.Text = "OK" : Butlanguage.SetBounds(375, 121, 45, 23)
        GBoption.Controls.AddRange(New Control() {CBbg, TBbg, Butbgsl, CBanimate, CBsound, Lblanguage, CbBlanguage, Butlanguage})
        LLbsetting.Text = "Lưu / Phục hồi các Setting" : LLbsetting.SetBounds(20, 225, 300, 20)
        LLbabout.Text = "Giới thiệu" : LLbabout.SetBounds(20, 255, 300, 20)
        Controls.AddRange(New Control() {GBoption, LLbsetting, LLbabout})
        OFD.Filter = "*.bmp;*.jpg;*.gif;*.png|*.bmp;*.jpg;*.gif;*.png"
        BackColor = Color.Transparent
        Location = New Point(180, 15)
        Name = "PanelOption"
        Size = New Size(510, 500)
        AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        AutoScaleMode = Windows.Forms.AutoScaleMode.Font
        ResumeLayout(False)
    End Sub

    Public Sub detect()
        currentsetting = 1
        CBanimate.Checked = Reg.animate
        currentsetting = 2
        CBsound.Checked = Reg.sound
        currentsetting = 3
        CbBlanguage.Items.Clear()
        CbBlanguage.Items.Add("Việt Nam")
        If IO.Directory.Exists(currentdir & "\Language") Then
            For Each f As String In IO.Directory.GetFiles(currentdir & "\Language", "*.txt")
                CbBlanguage.Items.Add(IO.Path.GetFileNameWithoutExtension(f))
            Next
        End If
        CbBlanguage.SelectedItem = Reg.language
    End Sub

    ''' <summary>
    ''' The background is the built-in picture ("default" or an empty box) or a picture file; no
    ''' background stores "".
    ''' </summary>
    Private Sub CBbg_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBbg.CheckedChanged
        Try
            If CBbg.Checked Then
                If TBbg.Text = "" Then TBbg.Text = "default"
                Main.BackgroundImage = If(TBbg.Text = "default", My.Resources.BG, Image.FromFile(TBbg.Text))
                Reg.bg = TBbg.Text
            Else
                Main.BackgroundImage = Nothing
                Reg.bg = ""
            End If
        Catch ex As Exception
            reportbug(Name & ",CBbg", ex)
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Butbgsl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butbgsl.Click
        If OFD.ShowDialog() <> DialogResult.Cancel Then
            TBbg.Text = OFD.FileName
            If CBbg.Checked Then CBbg_CheckedChanged(CBbg, e) Else CBbg.Checked = True
        End If
    End Sub

    Private Sub CheckboxCheck(ByVal sender As Object, ByVal e As EventArgs) Handles CBanimate.CheckedChanged, CBsound.CheckedChanged
        If Loading Then Exit Sub
        If sender Is CBanimate Then Reg.animate = CBanimate.Checked Else Reg.sound = CBsound.Checked
    End Sub

    Private Sub Butlanguage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butlanguage.Click
        If CbBlanguage.SelectedIndex > -1 Then Reg.language = CbBlanguage.Text
    End Sub

    Private Sub LLbsetting_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LLbsetting.LinkClicked
        Setting.ShowDialog()
    End Sub

    Private Sub LLbabout_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LLbabout.LinkClicked
        Main.pAbout.BringToFront()
    End Sub

    Public Sub loadlanguage()
        Do
        Loop Until readlanguage.ReadLine.ToUpper = "[OPTION]"
        readlanguage.ReadLine()
        For Each o As Control In New Control() {GBoption, CBbg, CBanimate, CBsound, Lblanguage, LLbsetting, LLbabout}
            o.Text = readlanguage.ReadLine.Replace("{ENTER}", xd)
        Next
    End Sub
End Class
End Namespace
