' Cycles through the user's selected screen-saver programs over a black window sized to the screen
' layout. OnLoad reads the selection, saved queue, interval and order flag from the host's
' settings key; if no selected file exists, it opens MainForm and closes instead. On load and on
' each timer tick, _NextSavers stops the running saver and starts one taken from the
' nextScreenSavers queue, refilling it from the selection when empty. When a saver exits by
' itself, the unused queue is written back to NextScreenSavers so a later run resumes it, and the
' form closes.
Imports System.Drawing
Imports System.IO
Imports System.Collections.Generic
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports ScreenSaverRandomizer

Namespace Forms
    Friend NotInheritable Class ScreenSaverCycleForm

        ''' <summary>
        ''' Starts as an empty array, so the Length check in _LoadSetting still works when the
        ''' registry value is absent.
        ''' </summary>
        Private screenSavers() As String = New String() {}
        ''' <summary>
        ''' Savers not yet shown in this round; each is removed when started, so each selected saver
        ''' runs once per round.
        ''' </summary>
        Private nextScreenSavers As New List(Of String)
        Private randomOrder As Boolean
        Private intervalMinutes As Integer
        Private Const WaitTimeout As Integer = 1000
        Private WithEvents cycleTimer As New System.Timers.Timer
        ''' <summary>
        ''' True while _NextSavers swaps savers, so the exit handler ignores the exit of the saver
        ''' being stopped.
        ''' </summary>
        Private isSwitching As Boolean

        Public Sub New()
            MyBase.New()

            Me.InitializeComponent()
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            ' Returning here skips the timer start and base OnLoad, so nothing is cycled.
            If Not _LoadSetting() Then
                Me.Close()
                Return
            End If

            With Me
                .Size = ScreenLayout.Instance.Bounds.Size
                .BackColor = Color.Black
                .Location = New Point(0, 0)
                .TopMost = True
                ' Showing while TopMost brings the window to the front once; clearing it
                ' afterwards lets the started saver cover it.
                .Show()
                .TopMost = False
            End With

            _NextSavers()

            With cycleTimer
                ' Converts minutes to milliseconds, so 5 becomes 300000. A timer waits at most
                ' Integer.MaxValue milliseconds (about 35791 minutes), so longer intervals wait that.
                .Interval = Math.Min(intervalMinutes * 60000L, Integer.MaxValue)
                ' Ticks run on the form's thread, as the saver's exits do.
                .SynchronizingObject = Me
                .Start()
            End With

            MyBase.OnLoad(e)
        End Sub

        Private Function _LoadSetting() As Boolean
            Dim settingKey As RegistryKey = Program.Host.Settings.Key

            'SelectedScreenSavers
            If RegistryKeyChecker.amb(settingKey, Setting.SelectedScreenSavers.ToString, RegistryValueKind.MultiString) Then
                Dim buffer_savers As New List(Of String)

                ' Only paths to files that still exist are kept.
                For Each saver As String In CType(settingKey.GetValue(Setting.SelectedScreenSavers.ToString.ToString), String())
                    If (File.Exists(saver)) Then
                        buffer_savers.Add(saver)
                    End If
                Next

                screenSavers = buffer_savers.ToArray
            End If

            If (screenSavers.Length = 0) Then
                MessageBox.Show("Please select some ScreenSavers to circle", "WellaLor - Random ScreenSaver", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Dim settingsForm As New MainForm()
                settingsForm.Show()

                Return False
            End If

            'NextScreenSavers
            If RegistryKeyChecker.amb(settingKey, Setting.NextScreenSavers.ToString, RegistryValueKind.MultiString) Then
                For Each saver As String In CType(settingKey.GetValue(Setting.NextScreenSavers.ToString), String())
                    ' Queue entries no longer in the selection are dropped (case-insensitive), so
                    ' a queue saved under an older selection cannot start a deselected saver.
                    If (ListHelpers.ContainsIgnoreCase(screenSavers, saver)) Then
                        nextScreenSavers.Add(saver)
                    End If
                Next
            End If

            'Interval
            intervalMinutes = RegistryHelper.GetValue(Of Integer)(settingKey, Setting.Interval.ToString, 1)
            ' Zero or negative stored values become one minute.
            If (intervalMinutes < 1) Then
                intervalMinutes = 1
            End If

            'Random
            randomOrder = RegistryHelper.GetValue(Of Boolean)(settingKey, Setting.Random.ToString, False)

            settingKey = Nothing
            Return True
        End Function

        Private Sub screenSaverProcess_Exited(ByVal sender As Object, ByVal e As EventArgs) Handles screenSaverProcess.Exited
            ' Exits caused by _NextSavers stopping the old saver must not close the form. Such an
            ' exit can come in after the next saver started, so one while a saver runs is ignored.
            If isSwitching OrElse IsRunning() Then
                Return
            End If

            Try
                ' The empty Catch ignores a failed save, and Finally still closes the form.
                Program.Host.Settings.Key.SetValue(Setting.NextScreenSavers.ToString, nextScreenSavers.ToArray)
            Catch
            Finally
                Close()
            End Try
        End Sub

        Private Sub cycleTimer_Tick(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles cycleTimer.Elapsed
            _NextSavers()
        End Sub

        Private Sub _NextSavers()
            isSwitching = True
            _Stop()

            ' An empty queue starts a new round: with A, B and C selected, the fourth switch
            ' refills the queue with all three.
            If nextScreenSavers.Count = 0 Then
                nextScreenSavers.AddRange(screenSavers)
            End If

            Dim rdIndex As Integer
            If randomOrder Then
                Dim rd As New Random
                ' Next(n) returns 0 to n-1, and n is at least one because the selection is never
                ' empty here; without random order, savers run in selection order.
                rdIndex = rd.Next(nextScreenSavers.Count)
            Else
                rdIndex = 0
            End If
            Dim sc As String = nextScreenSavers.Item(rdIndex)
            nextScreenSavers.RemoveAt(rdIndex)

            screenSaverProcess.StartInfo.FileName = sc
            screenSaverProcess.Start()
            isSwitching = False
        End Sub

        Private Sub _Stop()
            Try
                If (IsRunning()) Then
                    ' Escalates from Esc to closing the main window to Kill, waiting up to
                    ' WaitTimeout at each of the first two steps, then without limit after Kill.
                    SendKeys.SendWait("{ESC}")
                    screenSaverProcess.WaitForExit(WaitTimeout)

                    If IsRunning() Then
                        screenSaverProcess.CloseMainWindow()
                        screenSaverProcess.WaitForExit(WaitTimeout)

                        If (IsRunning()) Then
                            screenSaverProcess.Kill()
                            screenSaverProcess.WaitForExit()
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Errors are only shown, and _NextSavers goes on to start the next saver.
                MessageBox.Show(ex.ToString)
            End Try
        End Sub

        Private Function IsRunning() As Boolean
            Try
                ' HasExited throws when no process has been started; the Catch blocks fall through
                ' to the default False, so that case counts as not running.
                Return (screenSaverProcess IsNot Nothing AndAlso Not screenSaverProcess.HasExited)
            Catch ex As InvalidOperationException
            Catch
            End Try
        End Function
    End Class
End Namespace
