Imports System.Runtime.InteropServices

''' <summary>
''' shell32: item id lists (pidls), the dropped files of a data object, and executable names.
''' </summary>
Friend NotInheritable Class ShellNative
    Private Sub New()
    End Sub

    <DllImport("shell32")>
    Public Shared Function SHGetSpecialFolderLocation(ByVal owner As IntPtr, ByVal folder As MineLor.Interop.Enums.CSIDL, ByRef pidl As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' The name of the dropped file at index, written into the buffer; index -1 gives the count.
    ''' </summary>
    <DllImport("shell32", CharSet:=CharSet.Unicode, EntryPoint:="DragQueryFileW")>
    Public Shared Function DragQueryFile(ByVal drop As IntPtr, ByVal index As Integer, ByVal buffer As String, ByVal size As Integer) As Integer
    End Function

    <DllImport("shell32", CharSet:=CharSet.Unicode, EntryPoint:="SHGetPathFromIDListW")>
    Public Shared Function SHGetPathFromIDList(ByVal pidl As IntPtr, ByVal buffer As String) As Boolean
    End Function

    <DllImport("shell32", CharSet:=CharSet.Unicode, EntryPoint:="ILCreateFromPathW")>
    Public Shared Function ILCreateFromPath(ByVal path As String) As IntPtr
    End Function

    <DllImport("shell32")>
    Public Shared Function ILIsEqual(ByVal first As IntPtr, ByVal second As IntPtr) As Boolean
    End Function

    <DllImport("shell32", CharSet:=CharSet.Unicode)>
    Public Shared Function PathIsExe(ByVal path As String) As Boolean
    End Function
End Class
