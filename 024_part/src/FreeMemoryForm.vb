''' <summary>
''' Fills memory in one-megabyte steps on a background thread while showing the free physical
''' memory, then releases it all and closes the window.
''' </summary>
Friend NotInheritable Class FreeMemoryForm
#Region "Fields"

    Private Const _MB As Integer = &H100000 ' 1024 * 1024

#End Region

#Region "Constuctor"
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Me.StatusLabel.Text = My.Computer.Info.AvailablePhysicalMemory \ _MB & ""
        Dim Thr As New Threading.Thread(AddressOf SS)
        Thr.IsBackground = True
        Thr.Start()
        MyBase.OnLoad(e)
    End Sub

#End Region

#Region "Methods"
    Private Sub SS()
        ' The step count comes from FreeMemoryClearTo and defaults to half the total memory in
        ' megabytes; for example, 8 GiB gives 8,589,934,592 \ 2,097,152 = 4096.
        Dim _Size As Integer = RegistryHelper.GetValueOrDefault(Of Integer)(ContextMenuRegistryPaths.SettingsKey, "FreeMemoryClearTo", CType(My.Computer.Info.TotalPhysicalMemory \ (_MB * 2), Integer))

        Dim RAM As Integer = _Size

        ' The bar and the label belong to the window's thread, so each change goes through Invoke.
        Me.Invoke(Sub() Me.MemoryBar.Maximum = RAM)

        Dim haha As New System.Collections.Generic.List(Of String)

        ' Running out of memory ends the loop early, and the release below still runs.
        Try
            For i As Integer = 1 To RAM
                ' Each step adds 524,288 two-byte characters, which is one megabyte.
                haha.Add(New String(Chr(0), _MB \ 2))
                Me.Invoke(Sub() Me.MemoryBar.PerformStep())
                Dim LongPhysical As Long = My.Computer.Info.AvailablePhysicalMemory
                Me.Invoke(Sub() Me.StatusLabel.Text = String.Format("RAM = {0} MB", CType(LongPhysical / 1024 ^ 2, Integer)))
            Next i
        Catch
        End Try
        haha.Clear()
        GC.Collect(GC.GetGeneration(haha))

        Me.Invoke(Sub() Me.MemoryBar.Value = RAM)

        Me.Invoke(Sub() Me.StatusLabel.Text = String.Format("RAM = {0} MB", CType(My.Computer.Info.AvailablePhysicalMemory / 1024 ^ 2, Integer)))

        Me.Invoke(Sub() Me.Close())
    End Sub
#End Region

End Class
