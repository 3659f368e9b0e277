''' <summary>
''' The registry hands DWORD and QWORD data over as signed numbers; these are their unsigned values
''' (a DWORD of 0xFFFFFFFF reads as -1 and gives 4294967295).
''' </summary>
Friend NotInheritable Class ByteConverter
    Private Sub New()
    End Sub

    Public Shared Function ToUnsigned(ByVal value As Integer) As UInteger
        Return BitConverter.ToUInt32(BitConverter.GetBytes(value), 0)
    End Function

    Public Shared Function ToUnsigned(ByVal value As Long) As ULong
        Return BitConverter.ToUInt64(BitConverter.GetBytes(value), 0)
    End Function
End Class
