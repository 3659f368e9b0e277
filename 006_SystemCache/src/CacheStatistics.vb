''' <summary>
''' The system file cache's figures at one moment: the sizes in bytes, the working-set limits in
''' pages, as Windows reports them.
''' </summary>
Friend Class CacheStatistics
    Public ReadOnly CurrentSize As Long
    Public ReadOnly PeakSize As Long
    Public ReadOnly MinimumWorkingSet As Long
    Public ReadOnly MaximumWorkingSet As Long

    Public Sub New(ByVal currentSize As Long, ByVal peakSize As Long, ByVal minimumWorkingSet As Long, ByVal maximumWorkingSet As Long)
        Me.CurrentSize = currentSize
        Me.PeakSize = peakSize
        Me.MinimumWorkingSet = minimumWorkingSet
        Me.MaximumWorkingSet = maximumWorkingSet
    End Sub
End Class
