' An about panel showing a fixed text block in Lb: Load fills it in Vietnamese and loadlanguage
' replaces it with the English version, so the text shown is whichever of the two ran last. Both
' versions join their lines with MD.xd and insert MD.name_version before the author lines.
Namespace WellaLor
Public Class PanelAbout

    Private Sub LLbhomepage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLbhomepage.LinkClicked
        ' The homepage opens only when this file is found under MD.ProgramFiles; otherwise the
        ' click does nothing.
        If IO.File.Exists(MD.ProgramFiles & "\Internet Explorer\IEXPLORE.EXE") Then
            Process.Start("http://author-homepage.example")
        End If
    End Sub

    Private Sub Lb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb.Click
        ' Clicking the text sends the whole panel behind any sibling controls that overlap it.
        Me.SendToBack()
    End Sub

    Public Sub loadlanguage()

        Lb.Text = _
           "WellaLor is designed for WindowsXP , is used to Tweak , plus some utilities" & MD.xd & MD.xd & _
           "For your Windows 's health , you should make a backup of registry first" & MD.xd & _
           "If this program makes errors , please don't knock me" & MD.xd & _
           "If you have any problems or questions, please feel free to contact me , i'm glad to all your comments and feature request" & MD.xd & MD.xd & _
           MD.name_version & MD.xd & _
           "Written by Sam Author , Sample City , Sample University , Computer Science , first year student" & MD.xd & _
           "author@mail.example"

    End Sub

    Private Sub PanelAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Lb.Text = _
           "WellaLor viết cho WindowsXP , chức năng chính là Tweak , và vài tiện ích khác" & MD.xd & MD.xd & _
           "Để bảo đảm an toàn cho hệ điều hành , bạn nên sao lưu Registry trước khi dùng" & MD.xd & _
           "Nếu thứ này gây ra lỗi , đừng tìm quýnh tui tội nghiệp" & MD.xd & _
           "Bất kỳ câu hỏi nào ( lỗi , yêu cầu , ... ) , bạn mail cho tui , cám ơn nhiều" & MD.xd & MD.xd & _
           MD.name_version & MD.xd & _
           "Tác giả viết , Đại học Mẫu , khoa Tin học , năm 1" & MD.xd & _
           "author@mail.example"

    End Sub
End Class
End Namespace
