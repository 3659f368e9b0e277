' Shows a notification window that slides up from the bottom of the primary screen's working area
' with a title and message, can count down seconds and then request a shutdown, and can loop an
' alarm sound. Settings come from the Settings property or, if none were given before load, from
' command-line switches. OnLoad builds the settings, paints the background, cuts the close-button
' frames, sets the tray icon and parks the form just below the working area. OnShown starts the
' slide-in and countdown timers. Every close goes through StartClosing, whose hide timer shares
' m_Offset with the show timer, then stops the sound and closes.
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports ShutdownScheduler.Assets

Friend NotInheritable Class NotifierForm
    ''' <summary>
    ''' Frees the unmanaged icon handle that Bitmap.GetHicon creates, which Icon.FromHandle does not
    ''' take ownership of.
    ''' </summary>
    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' A caller that set Settings before showing the form skips command-line parsing entirely.
        If Me.m_Content Is Nothing Then
            '---Load Arguments
            Dim CmdList As String() = Program.App.CommandLine

            Me.m_Content = New ScheduleOptions
            ' /Shutdown takes priority over /Message; with neither switch _mode keeps the default
            ' from ScheduleOptions.
            If ArgumentParser.HasSwitch(CmdList, "/Shutdown") Then
                Me.m_Content._mode = Toggle.Disabled
                ' The numeric /ExitOption value, defaulting to 0, is cast straight to
                ' ShutdownFlags and later passed to ShellHelper.Shutdown.
                Me.m_Content._trigger = CType(ArgumentParser.GetValue(Of Integer)(CmdList, "/ExitOption", 0), ShutdownFlags)
                Me.m_Content._content = ArgumentParser.GetValue(Of String)(CmdList, "/Password", "")

            ElseIf ArgumentParser.HasSwitch(CmdList, "/Message") Then
                Me.m_Content._mode = Toggle.Enabled
            End If

            ' Title and message text arrive hex-encoded and are decoded by
            ' Utilities.DecodeUnicodeHex before use.
            Me.m_Content._title = Utilities.DecodeUnicodeHex(ArgumentParser.GetValue(Of String)(CmdList, "/Title", ""))
            Me.m_Content._password = Utilities.DecodeUnicodeHex(ArgumentParser.GetValue(Of String)(CmdList, "/Content", ""))
            ' /Time is read as text and converted with CInt, so a non-numeric value throws here; a
            ' missing switch gives 60 seconds.
            Me.m_Content._time = CInt(ArgumentParser.GetValue(Of String)(CmdList, "/Time", "60"))
            Me.m_Content._silent = ArgumentParser.HasSwitch(CmdList, "/Sound")
            ' Surrounding spaces and double quotes are trimmed so a quoted path can be tested with
            ' File.Exists.
            Me.m_Content._soundFile = ArgumentParser.GetValue(Of String)(CmdList, "/SoundFile", "").Trim(" "c, """"c)
        End If

        MakeBackGround()
        ButtonImages()
        If Me.m_Content._title.Length = 0 Then
            Me.NiSystray.Text = "WellaLor - Shutdown Scheduler"
        Else
            Me.NiSystray.Text = Me.m_Content._title
        End If
        ' The tray gets a clone of the icon so the temporary handle can be destroyed right after.
        Dim hIcon As IntPtr = ShutdownResources.AlertsImage.GetHicon()
        Using tmpIcon As Icon = Icon.FromHandle(hIcon)
            Me.NiSystray.Icon = CType(tmpIcon.Clone(), Icon)
        End Using
        DestroyIcon(hIcon)
        ' With Y equal to the working-area height, the form's top edge sits at the bottom of the
        ' working area, so the show timer can slide it up into view.
        Me.Location = New Point(Me.m_Workspace.Width - Me.Width, Me.m_Workspace.Height)
        MyBase.OnLoad(e)
    End Sub

#Region "设计器中设置的属性"
    Public Sub New()
        ' The working area is captured once and drives all later positioning.
        Me.m_Workspace = Screen.PrimaryScreen.WorkingArea

        Me.InitializeComponent()

        ' The size is forced after InitializeComponent, so the background bitmap and the slide
        ' distance are based on 300 by 200.
        Me.Size = New Size(300, 200)

    End Sub
#End Region

    ''' <summary>
    ''' Number of 10-pixel steps the form has slid up, raised by TiShow and lowered by TiHide.
    ''' </summary>
    Private m_Offset As Integer
#Region "设置和获取属性"
    Private m_Content As ScheduleOptions

    Private m_Workspace As Rectangle

    Public WriteOnly Property Settings() As ScheduleOptions
        Set(ByVal value As ScheduleOptions)
            Me.m_Content = value
        End Set
    End Property
#End Region


#Region "窗体行为"

#Region "图标闪烁"
    ''' <summary>
    ''' Normal, hover and pressed frames of the close button.
    ''' </summary>
    Private m_BmpStatic, m_BmpSingalor, m_BmpFlash, m_BmpMini As Bitmap

    Private Sub ButtonImages()
        Me.m_BmpFlash = ShutdownResources.CloseImage
        Me.m_BmpFlash.MakeTransparent(Color.FromArgb(255, 0, 255))

        Dim dy As Integer = Me.m_BmpFlash.Height
        ' CloseImage holds three equal frames side by side; a 60-pixel-wide strip gives 20-pixel
        ' frames starting at x = 0, 20 and 40.
        Dim dx As Integer = Me.m_BmpFlash.Width \ 3

        Dim rcm As New Rectangle(0, 0, dx, dy)

        Me.m_BmpStatic = New Bitmap(dx, dy)
        Dim gcm As Graphics = Graphics.FromImage(Me.m_BmpStatic)
        Dim rcs As New Rectangle(0, 0, dx, dy)
        gcm.DrawImage(Me.m_BmpFlash, rcm, rcs, GraphicsUnit.Pixel)
        gcm.Dispose()

        Me.m_BmpSingalor = New Bitmap(dx, dy)
        gcm = Graphics.FromImage(Me.m_BmpSingalor)
        rcs = New Rectangle(dx, 0, dx, dy)
        gcm.DrawImage(Me.m_BmpFlash, rcm, rcs, GraphicsUnit.Pixel)
        gcm.Dispose()

        Me.m_BmpMini = New Bitmap(dx, dy)
        gcm = Graphics.FromImage(Me.m_BmpMini)
        rcs = New Rectangle(dx * 2, 0, dx, dy)
        gcm.DrawImage(Me.m_BmpFlash, rcm, rcs, GraphicsUnit.Pixel)
        gcm.Dispose()

        Me.ButClose.Image = Me.m_BmpStatic
    End Sub
    Private Sub ButClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButClose.MouseDown
        Me.ButClose.Image = Me.m_BmpMini
    End Sub
    Private Sub ButClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButClose.MouseEnter
        Me.ButClose.Image = Me.m_BmpSingalor
    End Sub
    Private Sub ButClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButClose.MouseLeave
        Me.ButClose.Image = Me.m_BmpStatic
    End Sub
#End Region

    Private Sub ButMin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButMin.MouseDown
        Me.ButMin.Image = ShutdownResources.MindImage
    End Sub
    Private Sub ButMin_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButMin.MouseEnter
        Me.ButMin.Image = ShutdownResources.MinhImage
    End Sub
    Private Sub ButMin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButMin.MouseLeave
        Me.ButMin.Image = ShutdownResources.MinimizeImage
    End Sub

    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        Me.m_Offset = 0

        '---打开控件
        Me.TiShow.Start()
        If Me.m_Content._time > 0 Then
            ' The integer is converted to text implicitly.
            Me.LbTime.Text = Me.m_Content._time
            Me.LbTime.Visible = True
            Me.TiSeconds.Start()
        End If
        If Me.m_Content._silent Then
            Me.LbTime.Visible = True

            ' An empty path or a file that does not exist falls back to the built-in
            ' AlarmSound.
            If Me.m_Content._soundFile Is Nothing OrElse Me.m_Content._soundFile.Length = 0 Then
                SoundManager.Play(ShutdownResources.AlarmSound, True)
            ElseIf System.IO.File.Exists(Me.m_Content._soundFile) Then
                SoundManager.Play(Me.m_Content._soundFile, True)
            Else
                SoundManager.Play(ShutdownResources.AlarmSound, True)
            End If
        End If

        MyBase.OnShown(e)
    End Sub

    Private Sub ButClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButClose.Click
        If Me.m_Content._mode = Toggle.Enabled Then
            Me.StartClosing()

        Else
            ' A non-empty _content must be matched through PasswordDialog before closing; any
            ' result other than OK leaves the form open.
            If Me.m_Content._content.Length > 0 Then If New PasswordDialog().Prompt(Me.m_Content._content) <> Windows.Forms.DialogResult.OK Then Exit Sub

            Me.StartClosing()
        End If
    End Sub

    Private m_MousePos, m_LocPos As Point
    Private Sub FrmNotifier_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Me.m_MousePos = Control.MousePosition
        Me.m_LocPos = Me.Location
    End Sub
    Private Sub FrmNotifier_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The form moves by the mouse's offset since the press; with the mouse moved from
            ' (500,300) to (520,310), a form at (100,100) goes to (120,110).
            Me.Location = Control.MousePosition - Me.m_MousePos + Me.m_LocPos
        End If
    End Sub

    Private Sub TiSeconds_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiSeconds.Tick
        ' Runs on each tick, decrementing the remaining count shown in LbTime.
        Me.m_Content._time -= 1
        Me.LbTime.Text = Me.m_Content._time

        If Me.m_Content._time <= 0 Then
            Me.TiSeconds.Stop()

            ' Only the Disabled mode set by /Shutdown requests a shutdown; the message mode just
            ' slides away.
            If Me.m_Content._mode = Toggle.Disabled Then ShellHelper.Shutdown(Me.m_Content._trigger)
            Me.StartClosing()
        End If
    End Sub

    Public Sub StartClosing()
        ' Stopping the show timer keeps the two timers from changing m_Offset at the same time.
        Me.TiShow.Stop()
        Me.TiHide.Start()
    End Sub
    Private Sub TiShow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiShow.Tick
        Me.m_Offset += 1
        ' Each tick raises the form 10 pixels; with Height 200 it stops after 20 ticks, fully
        ' visible.
        Me.Location = New Point(Me.m_Workspace.Width - Me.Width, Me.m_Workspace.Height - (Me.m_Offset * 10))

        If Me.m_Offset * 10 >= Me.Height Then
            Me.TiShow.Stop()
        End If
    End Sub
    Private Sub TiHide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiHide.Tick
        ' Slides down by the steps taken so far, so closing halfway through the slide-in, say at
        ' offset 7, takes only 7 ticks.
        Me.m_Offset -= 1
        Me.Location = New Point(Me.m_Workspace.Width - Me.Width, Me.m_Workspace.Height - (Me.m_Offset * 10))

        If Me.m_Offset <= 0 Then
            Me.TiHide.Stop()

            ' Looped sound is stopped before closing so it does not outlive the window.
            SoundManager.Stop()

            Me.Close()
        End If
    End Sub

    Private Sub NiSystray_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NiSystray.Click
        ' The tray icon toggles the window, which can be hidden by the minimise button.
        If Me.Visible Then Me.Hide() Else Me.Show()
    End Sub

    Private Sub ButMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButMin.Click
        Me.Hide()
    End Sub

    Private Sub ButSound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButSound.Click
        ' Toggles playback and swaps the button image, using the same empty-path and missing-file
        ' fallback as OnShown.
        If SoundManager.IsPlaying() Then
            SoundManager.Stop()
            Me.ButSound.Image = ShutdownResources.MuteImage
        Else
            If Me.m_Content._soundFile Is Nothing OrElse Me.m_Content._soundFile.Length = 0 Then
                SoundManager.Play(ShutdownResources.AlarmSound, True)
            ElseIf System.IO.File.Exists(Me.m_Content._soundFile) Then
                SoundManager.Play(Me.m_Content._soundFile, True)
            Else
                SoundManager.Play(ShutdownResources.AlarmSound, True)
            End If
            Me.ButSound.Image = ShutdownResources.SoundImage
        End If
    End Sub

    Private Sub FrmNotifier_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub MakeBackGround()
        Dim back As New Bitmap(Me.Width, Me.Height)
        Dim rect As New Rectangle(0, 0, back.Width, back.Height)
        Dim grap As Graphics = Graphics.FromImage(back)

        ' Vertical gradient over 150 pixels; the blend goes from white at the top to full blue at
        ' 40% (60 px) and back to white, and rows past 150 repeat under the brush's default
        ' tiling.
        Dim LGBr As New LinearGradientBrush(New Point(0, 0), New Point(0, 150), Color.White, Color.FromArgb(206, 221, 255))
        LGBr.GammaCorrection = True
        Dim LGBrBlend As New Blend
        With LGBrBlend
            .Positions = New Single() {0.0F, 0.3F, 0.4F, 0.9F, 1.0F}
            .Factors = New Single() {0.0F, 0.2F, 1.0F, 0.8F, 0.0F}
        End With
        LGBr.Blend = LGBrBlend
        grap.FillRectangle(LGBr, rect)

        ' A 20-pixel title band with a gradient 10 pixels tall.
        Dim bRect As New Rectangle(0, 0, back.Width, 20)
        Dim LGBrOp As New LinearGradientBrush(New Point(0, 0), New Point(0, 10), Color.FromArgb(206, 221, 245), Color.White)
        LGBr.GammaCorrection = True
        LGBrOp.WrapMode = WrapMode.TileFlipX
        grap.FillRectangle(LGBrOp, bRect)
        LGBr.Dispose()
        LGBrOp.Dispose()

        grap.DrawImage(ShutdownResources.AlertsImage, 3, 3)

        Dim tFont As New Font("Tahoma", 8, FontStyle.Bold)
        Dim tFormat As New StringFormat
        tFormat.Alignment = StringAlignment.Center
        tFormat.LineAlignment = StringAlignment.Center
        ' The title is centred between x = 20 and 40 pixels short of the right edge, from 20 to
        ' 260 for a 300-wide form.
        Dim tRect As Rectangle = New Rectangle(20, 0, back.Width - 60, 20)
        grap.DrawString(Me.m_Content._title, tFont, Brushes.RoyalBlue, tRect, tFormat)
        tFont.Dispose()
        tFormat.Dispose()

        Dim cFont As New Font("Tahoma", 8)
        Dim cRect As Rectangle = New Rectangle(0, 25, back.Width, back.Height - 25)
        Dim cFormat As New StringFormat
        cFormat.Alignment = StringAlignment.Center
        cFormat.LineAlignment = StringAlignment.Near
        ' Measures the wrapped message against the area below y = 25, which is 175 pixels tall at
        ' the default size.
        Dim cSize As SizeF = grap.MeasureString(Me.m_Content._password, cFont, cRect.Width, cFormat)
        If cSize.Height <= cRect.Height Then
            grap.DrawString(Me.m_Content._password, cFont, Brushes.RoyalBlue, cRect, cFormat)
            ' When the text fits it is painted into the background and the label and its panel are
            ' disposed; otherwise the label shows the text instead.
            Me.LbContent.Dispose()
            Me.PContent.Dispose()
        Else
            Me.LbContent.Text = Me.m_Content._password
        End If

        cFont.Dispose()
        cFormat.Dispose()
        grap.Dispose()

        Me.BackgroundImage = back
    End Sub
#End Region
End Class
