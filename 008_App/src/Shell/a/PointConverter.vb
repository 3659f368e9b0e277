Namespace Shell.a
    ''' <summary>
    ''' Points between Windows messages, native calls and .NET.
    ''' </summary>
    Public NotInheritable Class PointConverter
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The screen point a mouse message carries in lParam: x in the low word, y in the high
        ''' word, both signed.
        ''' </summary>
        Public Shared Function GetCurrentPositionFromMessage(ByVal lParam As IntPtr) As Point
            Dim value As Long = lParam.ToInt64()
            Return New Point(CInt((value And &HFFFFL) Xor &H8000L) - &H8000, CInt(((value >> 16) And &HFFFFL) Xor &H8000L) - &H8000)
        End Function

        ''' <summary>
        ''' A POINT passed by value: x in the low 32 bits, y in the high 32 bits.
        ''' </summary>
        Public Shared Function ToNative(ByVal point As Point) As Long
            Return (CLng(point.Y) << 32) Or (point.X And &HFFFFFFFFL)
        End Function
    End Class
End Namespace
