''' <summary>
''' How SizeFormatter writes a size in kilobytes.
''' </summary>
Friend Enum SizeUnit
    ''' <summary>
    ''' A count of pages, times the kilobytes of a page; plain digits, as a box to edit holds them.
    ''' </summary>
    Kilobytes
    ''' <summary>
    ''' A count of bytes, divided by the bytes of a kilobyte; digits grouped ("1,234,567").
    ''' </summary>
    KilobytesGrouped
End Enum

Friend NotInheritable Class SizeFormatter
    Private Sub New()
    End Sub

    Public Shared Function FormatSize(ByVal value As Long, ByVal unit As SizeUnit, ByVal factor As Integer) As String
        If unit = SizeUnit.KilobytesGrouped Then Return (value \ factor).ToString("N0")
        Return (value * factor).ToString()
    End Function
End Class
