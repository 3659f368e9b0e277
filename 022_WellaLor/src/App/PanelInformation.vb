' Shows and edits the registered owner, organization, product ID and decoded product key, plus OEM
' support details on two tabbed pages. detect fills every box from ro, rorg and pid, from the
' registry and from sysdir\OEMINFO.INI and OEMLOGO.BMP. The shared save and delete buttons act on
' whichever OEM tab is selected. Tab 0 works through the INI and logo files, and tab 1 through
' values under oeminformation. loadlanguage consumes lines from readlanguage, starting at the
' [INFORMATION] section.
Imports ComponentFactory.Krypton.Toolkit

Namespace WellaLor
Partial Public NotInheritable Class PanelInformation

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        rDCS.LoadTexts()
    End Sub
    ''' <summary>
    ''' The Vista page's fields are values of this key, named as vistanames lists them. The XP
    ''' fields come from OEMINFO.INI in ReadInfoOEM.
    ''' </summary>
    Private oeminformation As String = hklmsw & "Microsoft\Windows\CurrentVersion\OEMInformation"
    ''' <summary>
    ''' Each name pairs by index with the box at the same position in vistaboxes, so both lists must
    ''' keep the same order and length; savevi, delvi and detect all walk them together.
    ''' </summary>
    Private vistanames() As String = {"Manufacturer", "Model", "SupportURL", "SupportHours", "SupportPhone", "Logo"}
    ''' <summary>
    ''' Builds a fresh array on each call, in the same order as vistanames.
    ''' </summary>
    Private Function vistaboxes() As KryptonTextBox()
        Return {TBVIManufacturer, TBVIModel, TBVISupportUrl, TBVISupportHour, TBVISupportPhone, TBVILogo}
    End Function
#Region "EventButton"
    ''' <summary>
    ''' The three buttons share one handler and are told apart by control name. Butsi copies the
    ''' three text boxes into ro, rorg and pid, the same members detect shows in them; the other two
    ''' act on the selected OEM tab.
    ''' </summary>
    Private Sub CommonEvents(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        Butsi.Click, Butoemi.Click, Butoemidel.Click
        Dim con As Control = sender
        Select Case con.Name
            Case Butsi.Name
                ro = TBro.Text
                rorg = TBrorg.Text
                pid = TBpid.Text
            Case Butoemi.Name
                savevi()
            Case Butoemidel.Name
                delvi()
        End Select
    End Sub
    ''' <summary>
    ''' A missing or too short DigitalProductId makes the indexing in DecodeProductKey throw, and
    ''' detect turns that into the text error.
    ''' </summary>
    Private Function ShowProductKey2() As String
        Dim P As Byte() = CType(getvalue("HKEY_LOCAL_MACHINE\SOFTWARE" _
                                               & "\Microsoft\Windows NT\CurrentVersion", "DigitalProductId", Nothing), Byte())
        Return DecodeProductKey(P)
    End Function
    ''' <summary>
    ''' Treats the 15 bytes as one base-256 number stored low byte first and divides it by 24 once
    ''' per output character. Each remainder picks a letter from AZ, and letters are prepended, so
    ''' the last division yields the first character.
    ''' </summary>
    Private Function DecodeProductKey(ByVal P As Byte()) As String
        Dim pid As String = Nothing
        ' Payload of data begins at byte 52 and continues for
        ' 15 bytes:
        Dim Bin(0 To 14) As Byte
        ' Bin is a copy because the division below overwrites it with each quotient. Acc is below
        ' 24 before it is shifted, so Acc * 256 has a zero low byte and the Xor acts as an add;
        ' the largest value, 23 * 256 + 255 = 6143, divided by 24 gives 255, so CByte cannot
        ' overflow.
        For C As Integer = 52 To 66
            Bin(C - 52) = P(C)
        Next
        ' This array is the 24-character namespace for the key:
        Dim AZ As Char() = New Char() {"B"c, "C"c, "D"c, "F"c, _
         "G"c, "H"c, "J"c, "K"c, "M"c, "P"c, "Q"c, "R"c, "T"c, _
         "V"c, "W"c, "X"c, "Y"c, "2"c, "3"c, "4"c, "6"c, "7"c, _
         "8"c, "9"c}
        ' REPEAT FOR EACH CHARACTER IN OUR CD KEY...
        For CharIteration As Integer = 24 To 0 Step -1
            ' SET OUR ACCUMULATOR TO 0.
            Dim Acc As Integer = 0
            ' STEP THROUGH OUR BIN VALUES, FROM 14-0...
            For CurVal As Integer = 14 To 0 Step -1
                ' MULTIPLY OUR ACCUMULATOR BY 256 AND
                ' XOR IT WITH OUR CURVAL:
                Acc = (Acc * 256) Xor CInt(Bin(CurVal))
                ' REPLACE THE CURVALTH DIGIT IN THE BIN
                ' WITH THE INTEGER PORTION OF OUR ACC,
                ' DIVDED BY 24...
                Bin(CurVal) = CByte(Math.Floor(Acc / 24))
                ' SET OUR ACCUMULATOR TO THE REMAINDER
                ' OF ACC / 24...
                Acc = (Acc Mod 24)
            Next
            ' PUT THE (ACC)TH CHARACTER OF AZ ONTO THE
            ' FRONT OF OUR PID STRING:
            pid = AZ(Acc).ToString & pid

            ' Dashes are prepended when 20, 15, 10 and 5 characters remain, giving five groups of
            ' five with four dashes, 29 characters in all.
            If CharIteration Mod 5 = 0 And CharIteration > 0 Then
                pid = "-" & pid
            End If
        Next
        Return pid
    End Function
    Private Sub BrOEMVISl(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOEMVIPLogoSl.Click
        ' Only bitmap files are offered, and the preview changes only when a file name came back.
        OpenFileDialog1.Filter = ("*.BMP|*.bmp")
        If OpenFileDialog1.ShowDialog <> DialogResult.Cancel Then
            TBVILogo.Text = OpenFileDialog1.FileName
            If TBVILogo.TextLength > 0 Then
                PBVILogo.ImageLocation = TBVILogo.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the logo browser above, for the XP page's box and preview.
    ''' </summary>
    Private Sub browxpoemsl(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOEMXPLogoSl.Click
        OpenFileDialog1.Filter = ("*.BMP|*.bmp")
        If OpenFileDialog1.ShowDialog <> DialogResult.Cancel Then
            TBXPLogo.Text = OpenFileDialog1.FileName
            If TBXPLogo.TextLength > 0 Then
                PBXPLogo.ImageLocation = TBXPLogo.Text
            End If
        End If
    End Sub
    Private Sub savevi()
        ' ButOEMXPLogoSl.Enabled and TPWinVi.Enabled gate each page, so a disabled page is left
        ' untouched.
        If TCOem.SelectedIndex = 0 Then
            If ButOEMXPLogoSl.Enabled Then
                If System.IO.File.Exists(sysdir & "\OEMINFO.INI") Then
                    ' File.Delete refuses read-only files, so attributes are reset first; the INI
                    ' is then rebuilt from scratch rather than edited.
                    System.IO.File.SetAttributes(sysdir & "\OEMINFO.INI", System.IO.FileAttributes.Normal)
                    System.IO.File.Delete(sysdir & "\OEMINFO.INI")
                End If
                Dim INFData As New List(Of String)
                INFData.Add("[General]")

                INFData.Add("Manufacturer=" & TBXPManufacturer.Text)
                INFData.Add("Model=" & TBXPModel.Text)
                INFData.Add("SupportURL=" & TBXPSupportUrl.Text)
                INFData.Add("LocalFile=" & TBXPLocalFile.Text)

                INFData.Add("[Support Information]")
                ' Normalizes the box text to bare line feeds and drops one trailing feed, undoing
                ' the newline ReadInfoOEM appends after each line. For example a, CR LF, b, CR LF
                ' becomes line1=a and line2=b.
                Dim supportText As String = TBXPSupportInfo.Text.Replace(vbCr, "")
                If supportText.EndsWith(vbLf) Then
                    supportText = supportText.Substring(0, supportText.Length - 1)
                End If
                Dim temp As String() = supportText.Split(Convert.ToChar(10))
                For I As Integer = 0 To temp.Length - 1
                    INFData.Add("line" & I + 1 & "=" & temp(I))
                Next
                System.IO.File.WriteAllLines(sysdir & "\OEMINFO.INI", INFData.ToArray, System.Text.Encoding.Unicode)
                ' The case-insensitive comparison keeps the current logo from being deleted when
                ' it is itself the chosen file. Otherwise the old logo is removed and the chosen
                ' one is copied in, and a chosen path that does not exist leaves no logo.
                If TBXPLogo.Text.ToLower <> (sysdir & "\OEMLOGO.BMP").ToLower Then
                    If System.IO.File.Exists(sysdir & "\OEMLOGO.BMP") Then
                        System.IO.File.Delete(sysdir & "\OEMLOGO.BMP")
                    End If
                    If System.IO.File.Exists(TBXPLogo.Text) Then
                        System.IO.File.Copy(TBXPLogo.Text, sysdir & "\OEMLOGO.BMP", True)
                    End If
                End If
            End If
        ElseIf TCOem.SelectedIndex = 1 Then
            If TPWinVi.Enabled Then
                For i As Integer = 0 To vistanames.Length - 1
                    Microsoft.Win32.Registry.SetValue(oeminformation, vistanames(i), vistaboxes(i).Text)
                Next
            End If
        End If
    End Sub
    Private Sub delvi()
        If TCOem.SelectedIndex = 0 Then
            If ButOEMXPLogoSl.Enabled Then
                ' Removes both XP files, then ReadInfoOEM rereads them so the page shows empty
                ' boxes and no logo.
                If System.IO.File.Exists(sysdir & "\OEMINFO.INI") Then
                    System.IO.File.SetAttributes(sysdir & "\OEMINFO.INI", System.IO.FileAttributes.Normal)
                    System.IO.File.Delete(sysdir & "\OEMINFO.INI")
                End If
                If System.IO.File.Exists(sysdir & "\OEMLOGO.BMP") Then
                    System.IO.File.SetAttributes(sysdir & "\OEMLOGO.BMP", System.IO.FileAttributes.Normal)
                    System.IO.File.Delete(sysdir & "\OEMLOGO.BMP")
                End If
                ReadInfoOEM()
            End If
        ElseIf TCOem.SelectedIndex = 1 Then
            If TPWinVi.Enabled Then
                For i As Integer = 0 To vistanames.Length - 1
                    ' Each value is removed and its box emptied in the same pass.
                    delvalue(oeminformation, vistanames(i))
                    vistaboxes(i).Clear()
                Next
            End If
        End If
    End Sub


    Private Sub ButViewClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butview.Click
        ' The System Properties of Windows XP.
        Process.Start("rundll32.exe", "shell32.dll,Control_RunDLL sysdm.cpl,,0")
    End Sub
#End Region
    Private Sub ReadInfoOEM()
        ' Boxes are cleared first so values from an earlier read do not survive when the file or a
        ' section is missing.
        TBXPManufacturer.Clear()
        TBXPModel.Clear()
        TBXPSupportUrl.Clear()
        TBXPLocalFile.Clear()
        TBXPSupportInfo.Clear()
        Dim OEM As String = sysdir & "\OEMINFO.INI"
        If System.IO.File.Exists(OEM) Then
            Dim thread As Shell.ConfigNode = Shell.ConfigNode.IniParser.Default.LoadFile(OEM)
            If Not thread Is Nothing Then
                Dim t As Shell.ConfigNode = thread.GetChild("General")
                If Not t Is Nothing Then
                    TBXPManufacturer.Text = t.GetValue("Manufacturer")
                    TBXPModel.Text = t.GetValue("Model")
                    TBXPSupportUrl.Text = t.GetValue("SupportURL")
                    TBXPLocalFile.Text = t.GetValue("LocalFile")
                End If

                t = thread.GetChild("Support Information")
                If Not t Is Nothing Then
                    Dim ObjDataOem As String
                    Dim Position As Integer
                    ' Reads Line1, Line2 and so on until the first missing key, so a gap in the
                    ' numbering ends the text early. Each line gets a newline, which savevi strips
                    ' again from the end.
                    Do
                        Position += 1
                        ObjDataOem = t.GetValue("Line" & Position)
                        If ObjDataOem Is Nothing Then
                            Exit Do
                        End If
                        TBXPSupportInfo.AppendText(ObjDataOem & vbNewLine)
                    Loop
                End If
            End If
        End If
        ' The logo box shows the fixed sysdir path, not the file the logo was copied from.
        If System.IO.File.Exists(sysdir & "\OEMLOGO.BMP") Then
            TBXPLogo.Text = sysdir & "\OEMLOGO.BMP"
            PBXPLogo.ImageLocation = sysdir & "\OEMLOGO.BMP"
        Else
            TBXPLogo.Clear()
            PBXPLogo.ImageLocation = Nothing
        End If
    End Sub

    Public Sub detect()
        ' currentsetting is set to each stage's number before that stage runs.
        currentsetting = 1
        TBro.Text = ro
        currentsetting = 2
        TBrorg.Text = rorg
        currentsetting = 3
        TBpid.Text = pid
        currentsetting = 4
        ' A product key failure shows error and an OEM file failure is ignored, so the later
        ' stages still run.
        Try
            TBproductkey.Text = ShowProductKey2()
        Catch ex As Exception
            TBproductkey.Text = "error"
        End Try
        currentsetting = 5
        Try
            ReadInfoOEM()
        Catch ex As Exception
        End Try
        currentsetting = 6
        For i As Integer = 0 To vistanames.Length - 1
            ' A missing value comes back as the empty default, and only a non-empty logo path is
            ' loaded into the preview.
            vistaboxes(i).Text = getvalue(oeminformation, vistanames(i), "")
        Next
        If TBVILogo.Text.Length > 0 Then
            PBVILogo.ImageLocation = TBVILogo.Text
        End If
    End Sub

    Public Sub loadlanguage()
        ' Skips lines until the [INFORMATION] header, matched without regard to case, then one
        ' more line. The next eleven lines go to the controls in array order, so the language file
        ' must list them in exactly that order, with {ENTER} replaced by xd.
        Do
        Loop Until readlanguage.ReadLine.ToUpper = "[INFORMATION]"
        readlanguage.ReadLine()
        For Each o As Control In New Control() {GBreg, Lbowner, Lborg, Lbkey, Butsi, GBoem, LbOemXp, LbOemVi, Butoemi, Butoemidel, Butview}
            o.Text = readlanguage.ReadLine.Replace("{ENTER}", xd)
        Next
    End Sub
End Class
End Namespace
