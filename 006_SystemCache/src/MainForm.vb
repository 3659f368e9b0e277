Partial Friend Class MainForm
    Inherits BaseForm
    Private hWnd As CacheController
    Public Sub New()
        InitializeComponent()
        BackgroundWorker1.LoadTexts()
        BackgroundWorker1.ApplyTexts()
        hWnd = New CacheController()
        TB2.Enabled = hWnd.Enabled
        TB1.Enabled = hWnd.Enabled
        Dim P1 As CacheStatistics = hWnd.Count
        ' Filled here too so the sizes show at once instead of after the first one-second tick.
        Lb.Text = SizeFormatter.FormatSize(P1.CurrentSize, SizeUnit.KilobytesGrouped, 1024) & " " & "KB" & Environment.NewLine & Environment.NewLine _
        & SizeFormatter.FormatSize(P1.PeakSize, SizeUnit.KilobytesGrouped, 1024) & " " & "KB"
        TB1.Text = SizeFormatter.FormatSize(P1.MinimumWorkingSet, SizeUnit.Kilobytes, 4)
        TB2.Text = SizeFormatter.FormatSize(P1.MaximumWorkingSet, SizeUnit.Kilobytes, 4)
    End Sub

    Private Sub ButOK_Click(ByVal sender As [Object], ByVal e As EventArgs) Handles ButOK.Click
        Try
            ' The boxes hold kilobytes, so each value is multiplied by 1024 before SetCount; an
            ' entry of 1.5 becomes 1536.
            hWnd.SetCount(CLng(CDbl(TB1.Text) * 1024), CLng(CDbl(TB2.Text) * 1024))
            MessageBox.Show("Success")
        Catch ex As ArgumentException
            MessageBox.Show(ex.Message)
        Catch ex As InvalidCastException
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ButClear_Click(ByVal sender As [Object], ByVal e As EventArgs) Handles ButClear.Click
        hWnd.Clear()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As [Object], ByVal e As EventArgs) Handles Timer1.Tick
        ' Only the sizes are refreshed, so text typed into the working-set boxes is not
        ' overwritten.
        Dim P1 As CacheStatistics = hWnd.Count
        Lb.Text = SizeFormatter.FormatSize(P1.CurrentSize, SizeUnit.KilobytesGrouped, 1024) & " " & "KB" & Environment.NewLine & Environment.NewLine _
        & SizeFormatter.FormatSize(P1.PeakSize, SizeUnit.KilobytesGrouped, 1024) & " " & "KB"
    End Sub
End Class
