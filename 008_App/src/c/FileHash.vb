Imports System.IO
Imports System.Security.Cryptography

Namespace c
    ''' <summary>
    ''' The checksum of a file's content as upper-case hex.
    ''' </summary>
    Public NotInheritable Class FileHash
        Private Sub New()
        End Sub

        Public Shared Function Compute(ByVal fileName As String, ByVal algorithm As MineLor.HashAlgorithm) As String
            Using stream As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Dim hash As Byte()
                Select Case algorithm
                    Case MineLor.HashAlgorithm.CRC32 : hash = Crc32(stream)
                    Case MineLor.HashAlgorithm.MD5 : hash = MD5.Create().ComputeHash(stream)
                    Case MineLor.HashAlgorithm.SHA1 : hash = SHA1.Create().ComputeHash(stream)
                    Case MineLor.HashAlgorithm.SHA256 : hash = SHA256.Create().ComputeHash(stream)
                    Case MineLor.HashAlgorithm.SHA384 : hash = SHA384.Create().ComputeHash(stream)
                    Case Else : hash = SHA512.Create().ComputeHash(stream)
                End Select
                Return BitConverter.ToString(hash).Replace("-", "")
            End Using
        End Function

        ''' <summary>
        ''' The checksum by the methods of the shell extension's column: Adler-32, or the
        ''' algorithm of the same name (CRC is CRC32).
        ''' </summary>
        Public Shared Function Compute(ByVal fileName As String, ByVal method As MineLor.HashMethod) As String
            If method <> MineLor.HashMethod.Adler Then Return Compute(fileName, CType(method - 1, MineLor.HashAlgorithm))
            Dim a As UInteger = 1, b As UInteger
            For Each value As Byte In File.ReadAllBytes(fileName)
                a = (a + value) Mod 65521UI
                b = (b + a) Mod 65521UI
            Next
            Return ((b << 16) Or a).ToString("X8")
        End Function

        Private Shared Function Crc32(ByVal stream As Stream) As Byte()
            Dim table(255) As UInteger
            For i As UInteger = 0 To 255
                Dim value As UInteger = i
                For bit As Integer = 1 To 8
                    value = If((value And 1UI) <> 0, (value >> 1) Xor &HEDB88320UI, value >> 1)
                Next
                table(CInt(i)) = value
            Next
            Dim crc As UInteger = &HFFFFFFFFUI
            Dim buffer(65535) As Byte
            Dim count As Integer = stream.Read(buffer, 0, buffer.Length)
            Do While count > 0
                For i As Integer = 0 To count - 1
                    crc = table(CInt((crc Xor buffer(i)) And &HFFUI)) Xor (crc >> 8)
                Next
                count = stream.Read(buffer, 0, buffer.Length)
            Loop
            crc = crc Xor &HFFFFFFFFUI
            Return New Byte() {CByte(crc >> 24), CByte((crc >> 16) And &HFFUI), CByte((crc >> 8) And &HFFUI), CByte(crc And &HFFUI)}
        End Function
    End Class
End Namespace
