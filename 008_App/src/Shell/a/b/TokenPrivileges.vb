Imports System.Runtime.InteropServices

Namespace Shell.a.b
    ''' <summary>
    ''' The native TOKEN_PRIVILEGES with one privilege, as AdjustTokenPrivileges takes it.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=4)>
    Public Structure TokenPrivileges
        Public Count As Integer
        Public Luid As Long
        Public Attributes As Integer
    End Structure
End Namespace
