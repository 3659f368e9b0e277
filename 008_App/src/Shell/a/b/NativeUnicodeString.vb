Imports System.Runtime.InteropServices

Namespace Shell.a.b
    ''' <summary>
    ''' The native UNICODE_STRING that the ntdll functions take; lengths are in bytes.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Public Class NativeUnicodeString
        Public Length As UShort
        Public MaximumLength As UShort
        <MarshalAs(UnmanagedType.LPWStr)> Public Buffer As String

        Public Sub New(ByVal text As String)
            Buffer = text
            Length = CUShort(text.Length * 2)
            MaximumLength = CUShort(Length + 2)
        End Sub
    End Class
End Namespace
