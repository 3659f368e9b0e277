' Shows the cache's current and peak sizes, lets the user set its minimum and maximum working-set
' limits in kilobytes, and clears it on request. The constructor creates the one CacheController
' that the button and timer handlers share, so it must run before any of them.
Partial Friend Class MainForm
    Inherits BaseForm
    Private cache As CacheController
    Public Sub New()
        InitializeComponent()
        BackgroundWorker1.LoadTexts()
        BackgroundWorker1.ApplyTexts()
        cache = New CacheController()
        ' The limit boxes can be edited only while the cache reports itself enabled.
        TB2.Enabled = cache.Enabled
        TB1.Enabled = cache.Enabled
        Dim stats As CacheStatistics = cache.Statistics
        ' Current size, a blank line, then peak size; Timer1_Tick builds the same text, so keep
        ' both in step.
        Lb.Text = SizeFormatter.FormatSize(stats.CurrentSize, SizeUnit.KilobytesGrouped, 1024) & " " & "KB" & Environment.NewLine & Environment.NewLine _
        & SizeFormatter.FormatSize(stats.PeakSize, SizeUnit.KilobytesGrouped, 1024) & " " & "KB"
        TB1.Text = SizeFormatter.FormatSize(stats.MinimumWorkingSet, SizeUnit.Kilobytes, 4)
        TB2.Text = SizeFormatter.FormatSize(stats.MaximumWorkingSet, SizeUnit.Kilobytes, 4)
    End Sub

    Private Sub ButOK_Click(ByVal sender As [Object], ByVal e As EventArgs) Handles ButOK.Click
        Try
            ' The boxes hold kilobytes, so each value is multiplied by 1024 before SetLimits; an
            ' entry of 1.5 becomes 1536.
            cache.SetLimits(CLng(CDbl(TB1.Text) * 1024), CLng(CDbl(TB2.Text) * 1024))
            MessageBox.Show("Success")
        Catch ex As ArgumentException
            MessageBox.Show(ex.Message)
        Catch ex As InvalidCastException
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ButClear_Click(ByVal sender As [Object], ByVal e As EventArgs) Handles ButClear.Click
        cache.Clear()
    End Sub

    ''' <summary>
    ''' Refreshes only the label, so limits typed into the boxes are not overwritten.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As [Object], ByVal e As EventArgs) Handles Timer1.Tick
        Dim stats As CacheStatistics = cache.Statistics
        Lb.Text = SizeFormatter.FormatSize(stats.CurrentSize, SizeUnit.KilobytesGrouped, 1024) & " " & "KB" & Environment.NewLine & Environment.NewLine _
        & SizeFormatter.FormatSize(stats.PeakSize, SizeUnit.KilobytesGrouped, 1024) & " " & "KB"
    End Sub
End Class
