' Keeps this panel's controls in step with startup and shutdown settings held in shared variables,
' and edits the boot.ini timeout. detect copies the variables into the controls, and readbootini
' fills the boot list and the timeout box from C:\boot.ini. Apply writes a control's value back
' when it is clicked or toggled. loadlanguage retitles the controls from a language file read in a
' fixed order. readbootini must run before the timeout button is used, because it records the
' timeout value that Apply later searches for.
Imports System.IO
Namespace WellaLor
Public Class PanelStartupShutdown
    Private boottime As Integer
    Private yes As String = "ò"
    Private tip As String = "Last Known Good Configuration là trạng thái gần nhất được lưu lại sau mỗi lần Windows khởi động được . Nếu xui xẻo bạn không khởi động được , có thể dùng cái này để khởi động , bằng cách ấn F8 lúc khởi động"
    ''' <summary>
    ''' currentsetting is set to a step number before each assignment, so it shows which step was
    ''' under way if one throws. Setting Checked raises CheckedChanged into Apply, which does
    ''' nothing while Loading is True.
    ''' </summary>
    Public Sub detect()
        currentsetting = 1
        NUDact.Value = act
        currentsetting = 2
        CBrbo.Checked = rbo
        currentsetting = 3
        CBnss.Checked = nss
        currentsetting = 4
        CBcpf.Checked = cpf
        currentsetting = 5
        NBhat.Text = hat
        currentsetting = 6
        NBkat.Text = kat
        currentsetting = 7
        NBkst.Text = kst
        currentsetting = 8
        readbootini()
        currentsetting = 9
        CBpdasd.Checked = pdasd
        currentsetting = 10
        CBbe.Checked = be
    End Sub
    ''' <summary>
    ''' The control that raised the event is found by its late-bound name, so each handled control
    ''' updates only its own variable.
    ''' </summary>
    Public Sub Apply(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butwaittokill.Click, CBnss.CheckedChanged, CBcpf.CheckedChanged, Butboottime.Click, Butact.Click, CBrbo.CheckedChanged, CBpdasd.CheckedChanged, CBbe.CheckedChanged
        If Loading = False Then
            Try
                Select Case sender.name
                    Case "Butboottime"
                        Dim newtext As String
                        ' Only "timeout=" (spaces allowed around the equals sign) followed by the
                        ' last value read is replaced, so boottime must match the file's current number.
                        newtext = System.Text.RegularExpressions.Regex.Replace(My.Computer.FileSystem.ReadAllText("C:\boot.ini"), "timeout\s*=\s*" & boottime & "(?!\d)", "timeout=" & NUDboottime.Value)
                        ' 128 is FileAttributes.Normal; clearing read-only, hidden and system lets
                        ' the file be overwritten in place. It is not deleted first, so a write
                        ' that cannot open it leaves the old file.
                        System.IO.File.SetAttributes("C:\boot.ini", 128)
                        My.Computer.FileSystem.WriteAllText("C:\boot.ini", newtext, False, System.Text.Encoding.ASCII)
                        ' boottime is updated only after a successful write, so the next replace
                        ' matches the new number; a failed write leaves it unchanged.
                        boottime = NUDboottime.Value
                    Case "Butact" : act = NUDact.Value
                    Case "Butwaittokill"
                        hat = NBhat.Text
                        kat = NBkat.Text
                        kst = NBkst.Text
                    Case "CBbe" : be = sender.Checked
                    Case "CBrbo" : rbo = sender.Checked
                    Case "CBnss" : nss = sender.Checked
                    Case "CBcpf" : cpf = sender.Checked
                    Case "CBpdasd" : pdasd = sender.Checked
                End Select
            Catch ex As Exception
                ' Access-denied errors show the fixed text in exc. Other errors are sent to
                ' reportbug with the panel and control names.
                If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then MessageBox.Show(exc) Else reportbug(Me.Name & "," & sender.name, ex) : MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    Private Sub Butbootini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butbootini.Click
        Process.Start("c:\boot.ini")
    End Sub
    Private Sub Butmsconfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butmsconfig.Click
        Process.Start("msconfig.exe")
    End Sub
    Public Sub readbootini()
        LVboot.Items.Clear()
        ' The reader is opened outside the Try, so a missing file throws to the caller. The first
        ' line, the section header, is skipped.
        Dim reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader("C:\boot.ini"), line As String, item As ListViewItem, pos, lastpos As Integer, found As Boolean, defaultentry As String
        reader.ReadLine()
        Try
            Do
                ' Spaces are removed so that "timeout = 30" is seen as "timeout=30". If no line
                ' matches, the loop stops at the end of the stream with the last line read.
                line = reader.ReadLine.Replace(" ", "")
                pos = line.IndexOf("timeout=")
            Loop Until pos > -1 Or reader.EndOfStream
            ' A value that is not numeric, or is outside the control's range, throws. The empty
            ' Catch then ends parsing, leaving the list empty.
            NUDboottime.Value = line.Substring(line.IndexOf("=") + 1)
            boottime = NUDboottime.Value
            Do
                line = reader.ReadLine.Replace(" ", "")
                pos = line.IndexOf("default=")
            Loop Until pos > -1 Or reader.EndOfStream
            defaultentry = line.Substring(line.IndexOf("=") + 1)
            ' Skips the single line after the default entry, taken to be the next section header.
            reader.ReadLine()
            Do
                line = reader.ReadLine
                pos = line.IndexOf("=")
                If pos > -1 Then
                    pos = line.IndexOf("""")
                    lastpos = line.LastIndexOf("""")
                    ' The text between the first and last quotes is shown; for example,
                    ' disk(0)="My System" /x gives My System. A line without quotes throws, which
                    ' stops the listing.
                    item = LVboot.Items.Add(line.Substring(pos + 1, lastpos - pos - 1))
                    ' Only the first line that contains the default path gets the mark.
                    If line.Contains(defaultentry) And Not found Then
                        found = True
                        item.SubItems.Add(yes)
                    End If
                End If
            Loop Until reader.EndOfStream = True
        Catch
        End Try
        reader.Close()
    End Sub

    Private Sub CBrbo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBrbo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then Main.NI.BalloonTipText = tip : Main.NI.ShowBalloonTip(20000)
    End Sub

    Public Sub loadlanguage()
        ' Lines are skipped until the section header is found, in any case; a file without the
        ' header throws at its end.
        Do : Loop Until readlanguage.ReadLine.ToUpper = "[STARTUP SHUTDOWN]"
        readlanguage.ReadLine()
        ' The caption lines must be in this exact order, 14 of them, followed by the mark line and
        ' the tip line.
        Dim captions() As Object = {GBstartup, Lbbt, Lbact, CBbe, CBrbo, LVboot.Columns(0), LVboot.Columns(1), GBshutdown, Lbhat, Lbkat, Lbkst, CBnss, CBcpf, CBpdasd}, caption As Object
        For Each caption In captions
            caption.text = readlanguage.ReadLine.Replace("{ENTER}", vbNewLine)
        Next
        yes = readlanguage.ReadLine
        tip = readlanguage.ReadLine.Replace("{ENTER}", vbNewLine)
        ' Each input is moved 6 pixels past its translated label; for example, a label at X 10
        ' with width 80 puts the box at 96.
        Pn1.Location = New Point(Lbbt.Location.X + Lbbt.Width + 6, Pn1.Location.Y)
        Pn2.Location = New Point(Lbact.Location.X + Lbact.Width + 6, Pn2.Location.Y)
        NBhat.Location = New Point(Lbhat.Location.X + Lbhat.Width + 6, NBhat.Location.Y)
        NBkat.Location = New Point(Lbkat.Location.X + Lbkat.Width + 6, NBkat.Location.Y)
        NBkst.Location = New Point(Lbkst.Location.X + Lbkst.Width + 6, NBkst.Location.Y)
    End Sub

End Class
End Namespace
