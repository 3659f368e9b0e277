' Provides a logon settings panel that mirrors values kept in Reg. detect copies each stored value
' into its control and records its step in MD.currentsetting as it goes. Checkbox changes are
' written to Reg at once unless Loading is set, while text and list values are saved only when
' their apply button is clicked. loadlanguage replaces the control captions, list items and the
' two validation messages with lines read in a fixed order from MD.readlanguage.
Namespace WellaLor
Public Class PanelLogon
    Dim but1 As New Button
    Dim but2 As New Button
    Public Sub detect()
        ' Each numbered step is stored before its read, so after a failure MD.currentsetting holds
        ' the number of the setting that was being read.
        MD.currentsetting = 1
        TBlnc.Text = Reg.lnc
        MD.currentsetting = 2
        TBlnt.Text = Reg.lnt
        MD.currentsetting = 3
        CBaal.Checked = Reg.aal
        MD.currentsetting = 4
        TBdun.Text = Reg.dun
        MD.currentsetting = 5
        TBdp.Text = Reg.dp
        MD.currentsetting = 6
        TBddn.Text = Reg.ddn
        MD.currentsetting = 7
        CBfal.Checked = Reg.fal
        MD.currentsetting = 8
        CBiso.Checked = Reg.iso
        MD.currentsetting = 9
        ' Reg.alc uses -1 as its "off" value, shown as an unticked box and an empty number field.
        If Reg.alc = -1 Then
            CBalc.Checked = False
            NBalc.Text = ""
        Else
            CBalc.Checked = True
            NBalc.Text = Reg.alc
        End If
        MD.currentsetting = 10
        CBlt.Checked = Reg.lt
        MD.currentsetting = 11
        CBams.Checked = Reg.ams
        MD.currentsetting = 12
        CBddlun.Checked = Reg.ddlun
        MD.currentsetting = 13
        CBswl.Checked = Reg.swl
        MD.currentsetting = 14
        ' The index must fall within the items already in CbBls, which loadlanguage fills.
        CbBls.SelectedIndex = Reg.ls
        MD.currentsetting = 15
        TBlbg.Text = Reg.lbg
        MD.currentsetting = 16
        TBlp.Text = Reg.lp
        MD.currentsetting = 17
        TBwc.Text = Reg.wc
        MD.currentsetting = 18
        CBadmin.Checked = Reg.admin
        MD.currentsetting = 19
        CBguest.Checked = Reg.guest
        MD.currentsetting = 20
        CBuser.Checked = Reg.user
    End Sub
    Public Sub ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butls.Click, Butoklbg.Click, Butsln.Click, Butwc.Click, Butaal.Click, Butalc.Click
        Try
            ' Dispatches on the control's Name, so each case string must exactly match a name
            ' listed in Handles.
            Select Case sender.name
                Case "Butsln" : Reg.lnc = TBlnc.Text : Reg.lnt = TBlnt.Text
                Case "Butls" : Reg.ls = CbBls.SelectedIndex
                Case "Butoklbg" : Reg.lbg = TBlbg.Text
                Case "Butaal"
                    ' Nothing is saved unless a user name is given and both password boxes hold
                    ' the same text.
                    If TBdun.Text = "" Then MessageBox.Show(str(0)) : Exit Sub
                    If TBdp.Text <> TBdp1.Text Then MessageBox.Show(str(1)) : Exit Sub
                    Reg.dun = TBdun.Text : Reg.dp = TBdp.Text : Reg.ddn = TBddn.Text
                Case "Butwc" : Reg.wc = TBwc.Text : Reg.lp = TBlp.Text
                ' An empty field is stored as 0, so ticking CBalc alone never stores a value; only
                ' this button writes a number.
                Case "Butalc" : If NBalc.Text.Length = 0 Then NBalc.Text = 0
                    Reg.alc = NBalc.Text

            End Select

        Catch ex As Exception
            ' Security and access errors get the general exc message; any other exception is
            ' reported with the panel and control names before its text is shown.
            If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then
                MessageBox.Show(exc)
            Else
                reportbug(Me.Name & "," & sender.name, ex)
                MessageBox.Show(ex.Message)
            End If
        End Try
    End Sub
    Public Sub CheckboxCheck(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBalc.CheckedChanged, CBaal.CheckedChanged, CBfal.CheckedChanged, CBiso.CheckedChanged, CBlt.CheckedChanged, CBams.CheckedChanged, CBswl.CheckedChanged, CBddlun.CheckedChanged, CBadmin.CheckedChanged, CBguest.CheckedChanged, CBuser.CheckedChanged
        ' Skips writing while controls are being filled, so setting Checked in detect does not
        ' write the same values back.
        If Loading Then Exit Sub
        Try
            Select Case sender.name

                Case "CBaal" : Reg.aal = sender.checked
                Case "CBfal" : Reg.fal = sender.checked
                Case "CBiso" : Reg.iso = sender.checked
                ' Only unticking writes -1; ticking waits for Butalc to supply a number.
                Case "CBalc" : If CBalc.Checked = False Then Reg.alc = -1
                Case "CBlt" : Reg.lt = sender.checked
                Case "CBams" : Reg.ams = sender.checked
                Case "CBswl" : Reg.swl = sender.checked
                Case "CBddlun" : Reg.ddlun = sender.checked
                ' For the "administrator" account the admin and user boxes stay equal. The
                ' mirrored assignment fires the other handler once, and that handler's assignment
                ' back changes nothing, so it raises no further event.
                Case "CBadmin" : Reg.admin = sender.checked : If Reg.currentuser.ToLower = "administrator" Then CBuser.Checked = CBadmin.Checked
                Case "CBguest" : Reg.guest = sender.checked
                Case "CBuser" : If CBuser.Checked = False Then If MessageBox.Show("!!!", "!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then CBuser.Checked = True
                    Reg.user = sender.checked : If Reg.currentuser.ToLower = "administrator" Then CBadmin.Checked = CBuser.Checked

            End Select

        Catch ex As Exception
            If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then
                MessageBox.Show(exc)
            Else
                reportbug(Me.Name & "," & sender.name, ex)
                MessageBox.Show(ex.Message)
            End If
        End Try
    End Sub

    Private Sub Butsllbg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsllbg.Click
        OFD.Filter = "*.BMP|*.BMP"
        If OFD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        TBlbg.Text = OFD.FileName
    End Sub

    Public Sub PanelLogon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        but1.text = "1" : but1.PN = P1 : but1.Location = New Point(20, 10)
        but2.text = "2" : but2.PN = P2 : but2.Location = New Point(150, 10)
        Me.Controls.Add(but1) : Me.Controls.Add(but2)
    End Sub
    Private str() As String = {"Bạn phải gõ tên người dùng", "Mật khẩu không giống nhau . Bạn hãy gõ lại mật khẩu trong cả 2"}
    Public Sub loadlanguage()
        ' Skips lines until the [LOGON] header, ignoring case, then skips one more line.
        Do
        Loop Until MD.readlanguage.ReadLine.ToUpper = "[LOGON]" : MD.readlanguage.ReadLine()
        ' One line per control, in this exact order. {ENTER} becomes a line break.
        For Each i In {Lblbg, Lbls, GBln, Lbln, CBaal, Lbal, CBfal, CBiso, CBalc, GBwelcome, CBlt, CBams, CBswl, CBddlun, CBadmin, CBguest, CBuser, Lb1, GBclassiclogon, Lbclassic, Lb2} : i.text = MD.readlanguage.ReadLine.Replace("{ENTER}", vbCrLf) : Next
        ' All list items come from a single line, split wherever {ENTER} appeared.
        CbBls.Items.Clear() : CbBls.Items.AddRange(MD.readlanguage.ReadLine.Replace("{ENTER}", vbCr).Split(vbCr))
        For t As Integer = 0 To str.Length - 1 : str(t) = MD.readlanguage.ReadLine.Replace("{ENTER}", vbCrLf) : Next
        ' Moves each panel 6 pixels to the right of its label's new width. For example, a label at
        ' X=10 with width 80 puts Pn1 at X=96.
        Pn1.Location = New Point(Lblbg.Location.X + Lblbg.Width + 6, Pn1.Location.Y)
        Pn2.Location = New Point(Lbls.Location.X + Lbls.Width + 6, Pn2.Location.Y)
        Pn3.Location = New Point(Lbal.Location.X + Lbal.Width + 6, Pn3.Location.Y)
    End Sub
End Class
End Namespace
