Imports System.Runtime.InteropServices

Namespace Shell.a.b
    ''' <summary>
    ''' The native SHFILEOPSTRUCT. From and To hold null-separated lists ending in a double null.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Public Structure FileOperationData
        Public Owner As IntPtr
        Public Operation As Integer
        Public From As String
        Public [To] As String
        Public Flags As Short
        Public AnyOperationsAborted As Boolean
        Public NameMappings As IntPtr
        Public ProgressTitle As String
    End Structure
End Namespace
