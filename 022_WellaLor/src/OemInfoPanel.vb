' Shows the Windows product key and lets the user view, write and delete the computer's OEM
' support information through two pages of the TCOem tab control. Tab 0 handles files: it writes
' OEMINFO.INI and OEMLOGO.BMP into the folder given by RegistryHelper2.aq, and reads them back to
' fill the fields. Tab 1 works only through the Tweak(Of String) objects btl to btq, which are
' bound to their text boxes when the form loads. readkey fills the product key and the file
' fields, and EditRegistry_UC sends each of the three action buttons to its write or delete
' routine according to the selected tab.
Imports System.IO
Imports WellaLor.Tweaks

Partial Friend NotInheritable Class OemInfoPanel
    Implements IOptionsPage, IActivatable

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        icontest.c()

    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Binds each of the nine string tweaks, bti through btq, to its own text box, with an
        ' empty array of extra controls.
        TweakBinder.a(DirectCast(AppSettings.HardwareTweaks.bti, Tweak(Of String)), TBro, New Control() {})
        TweakBinder.a(DirectCast(AppSettings.HardwareTweaks.btj, Tweak(Of String)), TBrorg, New Control() {})
        TweakBinder.a(DirectCast(AppSettings.HardwareTweaks.btk, Tweak(Of String)), TBpid, New Control() {})
        TweakBinder.a(DirectCast(AppSettings.HardwareTweaks.btl, Tweak(Of String)), TBVIManufacturer, New Control() {})
        TweakBinder.a(DirectCast(AppSettings.HardwareTweaks.btm, Tweak(Of String)), TBVIModel, New Control() {})
        TweakBinder.a(DirectCast(AppSettings.HardwareTweaks.btn, Tweak(Of String)), TBVISupportUrl, New Control() {})
        TweakBinder.a(DirectCast(AppSettings.HardwareTweaks.bto, Tweak(Of String)), TBVISupportHour, New Control() {})
        TweakBinder.a(DirectCast(AppSettings.HardwareTweaks.btp, Tweak(Of String)), TBVISupportPhone, New Control() {})
        TweakBinder.a(DirectCast(AppSettings.HardwareTweaks.btq, Tweak(Of String)), TBVILogo, New Control() {})
    End Sub
    ''' <summary>
    ''' Runs three steps in order: product key, OEM file fields, then logo preview. Each step has
    ''' its own Try, so a failure in one does not stop the next.
    ''' </summary>
    Private Sub readkey() Implements IActivatable.a
        AppSettings.Status = "GetProductKey"
        Try
            TBproductkey.Text = getkey()
        Catch
            ' Any exception from reading or decoding the key ends up here, including a missing
            ' value or one shorter than 67 bytes.
            TBproductkey.Text = "error"
        End Try

        AppSettings.Status = "ReadOEMInfo"
        Try
            ' Errors are swallowed, so the fields keep whatever was filled before the failure.
            oeminforead()
        Catch
        End Try

        ' The value from btq.a() is used as the preview path only when it is not empty.
        If AppSettings.HardwareTweaks.btq.a().Length > 0 Then
            PBVILogo.ImageLocation = AppSettings.HardwareTweaks.btq.a()
        End If
    End Sub
    Private Sub EditRegistry_UC(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butsi.Click, _
        Butoemi.Click, Butoemidel.Click
        Dim Termd As Control
        Termd = DirectCast(sender, Control)
        AppSettings.Status = Termd.Name
        ' Chooses the action by the sender's Name. Butsi saves the three registration tweaks for
        ' either tab, while the other two buttons check the selected tab.
        Select Case Termd.Name
            Case Butsi.Name
                AppSettings.HardwareTweaks.bti.a(TBro.Text)
                AppSettings.HardwareTweaks.btj.a(TBrorg.Text)
                AppSettings.HardwareTweaks.btk.a(TBpid.Text)
            Case Butoemi.Name
                oeminfowrite()
            Case Butoemidel.Name
                oeminfodelete()
        End Select
    End Sub
    Private Function getkey() As String
        Dim Key() As Byte
        Dim rvalue As String
        Key = DirectCast(RegistryHelper2.a("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "DigitalProductId", Nothing), Byte())
        rvalue = cvnBytesToKey(Key)
        Return rvalue
    End Function
    ''' <summary>
    ''' Copies 15 bytes from positions 52 to 66 and treats them as one number, with key(14) as the
    ''' most significant byte. It divides that number by 24 twenty-five times, and each remainder
    ''' selects one of the 24 characters.
    ''' </summary>
    Private Function cvnBytesToKey(ByVal ydab() As Byte) As String
        Dim key(14) As Byte
        Dim Digits As Char()

        For i = 52 To 52 + 14
            key(i - 52) = ydab(i)
            ' Copy embedded information to another array
        Next i

        Digits = New Char(23) {}
        Digits(0) = "B"c ' Character allowed in CD Key I think!
        Digits(1) = "C"c
        Digits(2) = "D"c
        Digits(3) = "F"c
        Digits(4) = "G"c
        Digits(5) = "H"c
        Digits(6) = "J"c
        Digits(7) = "K"c
        Digits(8) = "M"c
        Digits(9) = "P"c
        Digits(10) = "Q"c
        Digits(11) = "R"c
        Digits(12) = "T"c
        Digits(13) = "V"c
        Digits(14) = "W"c
        Digits(15) = "X"c
        Digits(16) = "Y"c
        Digits(17) = "2"c
        Digits(18) = "3"c
        Digits(19) = "4"c
        Digits(20) = "6"c
        Digits(21) = "7"c
        Digits(22) = "8"c
        Digits(23) = "9"c

        cvnBytesToKey = ""

        ' c counts down from 24, and each new character is put at the front, so the finished
        ' string has 25 characters.
        For c = 24 To 0 Step -1
            Dim k As Integer

            k = 0
            For i = 14 To 0 Step -1
                ' k is below 24 here, so k*256 has a zero low byte and the Xor just adds key(i).
                ' For example, k=5 and key(i)=7 give 1287, then key(i)=53 and k=15. Since k stays
                ' below 6144, the quotient always fits in a byte.
                k = (k * 256) Xor key(i)
                key(i) = CByte(Math.Floor(k / 24))
                k = k Mod 24
            Next i
            cvnBytesToKey = Digits(k) & cvnBytesToKey

            ' Inserts a dash before positions 20, 15, 10 and 5, which gives five groups of five
            ' characters, 29 characters in all.
            If (c Mod 5) = 0 And c > 0 Then cvnBytesToKey = "-" & cvnBytesToKey

        Next c
    End Function
    Private Sub PBXPLogoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOEMXPLogoSl.Click
        OpenFileDialog1.Filter = "*.BMP|*.bmp"
        ' Cancel leaves both the path text and the preview unchanged.
        If Not (OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel) Then
            TBXPLogo.Text = OpenFileDialog1.FileName
            If TBXPLogo.TextLength > 0 Then
                PBXPLogo.ImageLocation = TBXPLogo.Text
            End If
        End If
    End Sub
    Private Sub PBVILogoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOEMVIPLogoSl.Click
        OpenFileDialog1.Filter = "*.BMP|*.bmp"
        If Not (OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel) Then
            TBVILogo.Text = OpenFileDialog1.FileName
            If TBVILogo.TextLength > 0 Then
                PBVILogo.ImageLocation = TBVILogo.Text
            End If
        End If
    End Sub
    Private Sub oeminfowrite()
        Dim stream As List(Of String)
        Dim coTmp() As String
        ' Tab 0 writes the ini and logo files, and tab 1 works only through the tweak objects.
        If TCOem.SelectedIndex = 0 Then
            If TPWinXp.Enabled Then
                If File.Exists(RegistryHelper2.aq & "\OEMINFO.INI") Then
                    ' Resets attributes such as read-only before handing the file to FileOps.b.
                    File.SetAttributes(RegistryHelper2.aq & "\OEMINFO.INI", FileAttributes.Normal)
                    FileOps.b(RegistryHelper2.aq & "\OEMINFO.INI")
                End If
                stream = New List(Of String)
                stream.Add("[General]")
                stream.Add("Manufacturer=" & TBXPManufacturer.Text)
                stream.Add("Model=" & TBXPModel.Text)
                stream.Add("SupportURL=" & TBXPSupportUrl.Text)
                stream.Add("LocalFile=" & TBXPLocalFile.Text)

                stream.Add("[Support Information]")
                ' Drops CRs and one trailing LF so the last line is not empty. "Call
                ' us\r\nMon-Fri\r\n" becomes line1=Call us and line2=Mon-Fri.
                Dim supportText As String = TBXPSupportInfo.Text.Replace(vbCr, "")
                If supportText.EndsWith(vbLf) Then supportText = supportText.Substring(0, supportText.Length - 1)
                coTmp = supportText.Split(Convert.ToChar(10))
                For i = 0 To coTmp.Length - 1
                    stream.Add("line" & i + 1 & "=" & coTmp(i))
                Next
                ' Written as UTF-16 through Encoding.Unicode.
                File.WriteAllLines(RegistryHelper2.aq & "\OEMINFO.INI", stream.ToArray, System.Text.Encoding.Unicode)

                ' Skips the copy when the chosen file already is the target, because File.Copy
                ' fails when the source and destination are the same file. If the chosen file does
                ' not exist, the old logo is removed and nothing replaces it.
                If Not TBXPLogo.Text.ToLower = (RegistryHelper2.aq & "\OEMLOGO.BMP").ToLower Then
                    If File.Exists(RegistryHelper2.aq & "\OEMLOGO.BMP") Then FileOps.b(RegistryHelper2.aq & "\OEMLOGO.BMP")
                    If File.Exists(TBXPLogo.Text) Then File.Copy(TBXPLogo.Text, RegistryHelper2.aq & "\OEMLOGO.BMP", True)
                End If

            End If
        ElseIf TCOem.SelectedIndex = 1 Then
            If TPWinVi.Enabled Then
                ' Only the six tweaks from btl to btq are handled here. bti to btk are saved
                ' through Butsi.
                DirectCast(AppSettings.HardwareTweaks.btl, Tweak(Of String)).PullFromControl()
                DirectCast(AppSettings.HardwareTweaks.btm, Tweak(Of String)).PullFromControl()
                DirectCast(AppSettings.HardwareTweaks.btn, Tweak(Of String)).PullFromControl()
                DirectCast(AppSettings.HardwareTweaks.bto, Tweak(Of String)).PullFromControl()
                DirectCast(AppSettings.HardwareTweaks.btp, Tweak(Of String)).PullFromControl()
                DirectCast(AppSettings.HardwareTweaks.btq, Tweak(Of String)).PullFromControl()
            End If
        End If
    End Sub
    Private Sub oeminfodelete()
        ':::==========================================:::'
        If TCOem.SelectedIndex = 0 Then
            If TPWinXp.Enabled Then
                If File.Exists(RegistryHelper2.aq & "\OEMINFO.INI") Then
                    File.SetAttributes(RegistryHelper2.aq & "\OEMINFO.INI", FileAttributes.Normal)
                    FileOps.b(RegistryHelper2.aq & "\OEMINFO.INI")
                End If
                If File.Exists(RegistryHelper2.aq & "\OEMLOGO.BMP") Then
                    File.SetAttributes(RegistryHelper2.aq & "\OEMLOGO.BMP", FileAttributes.Normal)
                    FileOps.b(RegistryHelper2.aq & "\OEMLOGO.BMP")
                End If
                ' Reads the files again after deleting them, so the XP fields and the logo preview
                ' are cleared.
                oeminforead()
            End If
        ElseIf TCOem.SelectedIndex = 1 Then
            If TPWinVi.Enabled Then
                ' Calls ApplyEnabledValue(True) on the same six tweaks that oeminfowrite pulls
                ' from their controls.
                DirectCast(AppSettings.HardwareTweaks.btl, Tweak(Of String)).ApplyEnabledValue(True)
                DirectCast(AppSettings.HardwareTweaks.btm, Tweak(Of String)).ApplyEnabledValue(True)
                DirectCast(AppSettings.HardwareTweaks.btn, Tweak(Of String)).ApplyEnabledValue(True)
                DirectCast(AppSettings.HardwareTweaks.bto, Tweak(Of String)).ApplyEnabledValue(True)
                DirectCast(AppSettings.HardwareTweaks.btp, Tweak(Of String)).ApplyEnabledValue(True)
                DirectCast(AppSettings.HardwareTweaks.btq, Tweak(Of String)).ApplyEnabledValue(True)
            End If
        End If

    End Sub
    Private Sub TBVILogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butview.Click
        ' Only the XP and Vista cases open a window. Any other version does nothing.
        Select Case LogFormat.a
            Case WindowsVersion.WindowsXP
                System.Diagnostics.Process.Start("rundll32.exe", "shell32.dll,Control_RunDLL sysdm.cpl,,0")
            Case WindowsVersion.WindowsVista
                System.Diagnostics.Process.Start("control.exe", "/name Microsoft.System")
        End Select
    End Sub
    Private Sub oeminforead()
        ':::==========================================:::'
        '::: Oeminfo

        TBXPManufacturer.Clear()
        TBXPModel.Clear()
        TBXPSupportUrl.Clear()
        TBXPLocalFile.Clear()
        TBXPSupportInfo.Clear()

        Dim covTmp As String = RegistryHelper2.aq & "\OEMINFO.INI"
        Dim covLine, covU, covO As PanelState
        Dim i As Integer
        ' If the file or the section is missing, the fields stay empty from the Clear calls above.
        If File.Exists(covTmp) Then

            covLine = PanelState.c.a.b(covTmp)

            If covLine IsNot Nothing Then
                covU = covLine.a("General")
                If covU IsNot Nothing Then
                    TBXPManufacturer.Text = covU.a("Manufacturer")
                    TBXPModel.Text = covU.a("Model")
                    TBXPSupportUrl.Text = covU.a("SupportURL")
                    TBXPLocalFile.Text = covU.a("LocalFile")
                End If
                covO = covLine.a("Support Information")
                If covO IsNot Nothing Then
7:                  i += 1
                    covTmp = covO.a("Line" & i)
                    If covTmp IsNot Nothing Then
                        ' LogFormat.f is added after each line.
                        TBXPSupportInfo.AppendText(covTmp & LogFormat.f)
                        GoTo 7
                    End If
                End If
            End If
        End If

        ' The preview follows only the fixed OEMLOGO.BMP path. When that file is missing, both the
        ' path box and the image are cleared.
        If File.Exists(RegistryHelper2.aq & "\OEMLOGO.BMP") Then
            TBXPLogo.Text = RegistryHelper2.aq & "\OEMLOGO.BMP"
            PBXPLogo.ImageLocation = RegistryHelper2.aq & "\OEMLOGO.BMP"
        Else
            TBXPLogo.Clear()
            PBXPLogo.ImageLocation = Nothing
        End If

    End Sub
    Private Sub ActivateChanged(ByVal active As Boolean) Implements IActivatable.a
    End Sub
    Private Sub SaveOptions(ByVal state As PanelState) Implements IOptionsPage.b
    End Sub
    Private Sub LoadOptions(ByVal state As PanelState) Implements IOptionsPage.a
    End Sub
    ''' <summary>
    ''' Returns a fixed identifier for this page through IOptionsPage.
    ''' </summary>
    Private Function PageKey() As String Implements IOptionsPage.a
        Return "WellaLor.PanelInformation"
    End Function
End Class
