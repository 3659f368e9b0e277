Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' The shell calls that ShellItemInfo and ShellLogic make, answered by the file system: an item id
''' is a handle to the item's path, and the folder an item binds to gives the columns of a folder's
''' details view.
''' </summary>
Friend NotInheritable Class ShellNative
    Private Sub New()
    End Sub

    Public Shared Function ILCreateFromPath(ByVal path As String) As IntPtr
        Return GCHandle.ToIntPtr(GCHandle.Alloc(path))
    End Function

    ''' <summary>
    ''' The folder that holds the item, and the item's id within it.
    ''' </summary>
    Public Shared Function SHBindToParent(ByVal pidl As IntPtr, ByRef riid As Guid, ByRef folder As ShellFolderInterface, ByRef child As IntPtr) As Integer
        folder = New FileSystemFolder
        child = pidl
        Return 0
    End Function

    Public Shared Sub ILFree(ByVal pidl As IntPtr)
        GCHandle.FromIntPtr(pidl).Free()
    End Sub

    Private NotInheritable Class FileSystemFolder
        Implements ShellFolderInterface

        Private Shared ReadOnly ColumnNames As String() = {"Name", "Size", "Type", "Date modified", "Date created", "Date accessed", "Attributes"}

        ''' <summary>
        ''' The property keys of this build are blank, so no property can be told from another and
        ''' the value is left as it is.
        ''' </summary>
        Public Sub GetDetailsEx(ByVal pidl As IntPtr, ByRef key As PropertyKey, ByRef value As Object) Implements ShellFolderInterface.GetDetailsEx
        End Sub

        ''' <summary>
        ''' With no item (IntPtr.Zero) the column's name, else the item's text in it: 0 name, 1 size,
        ''' 2 type, 3 to 5 modified, created and accessed, 6 attributes. A column past the last
        ''' gives 1 (S_FALSE).
        ''' </summary>
        Public Function GetDetailsOf(ByVal pidl As IntPtr, ByVal column As UShort, ByRef details As ShellStringBuffer) As Integer Implements ShellFolderInterface.GetDetailsOf
            If column >= ColumnNames.Length Then Return 1
            If pidl = IntPtr.Zero Then
                details.str = ColumnNames(column)
                Return 0
            End If
            Dim path As String = CStr(GCHandle.FromIntPtr(pidl).Target)
            Dim info As FileSystemInfo = If(Directory.Exists(path), CType(New DirectoryInfo(path), FileSystemInfo), New FileInfo(path))
            If Not info.Exists Then
                details.str = String.Empty
                Return 0
            End If
            Dim file As FileInfo = TryCast(info, FileInfo)
            Select Case column
                Case 0 : details.str = info.Name
                Case 1 : details.str = If(file Is Nothing, String.Empty, Math.Ceiling(file.Length / 1024).ToString("N0") & " KB")
                Case 2 : details.str = If(file Is Nothing, "File folder", (info.Extension.TrimStart("."c).ToUpper() & " File").Trim())
                Case 3 : details.str = info.LastWriteTime.ToString("g")
                Case 4 : details.str = info.CreationTime.ToString("g")
                Case 5 : details.str = info.LastAccessTime.ToString("g")
                Case 6 : details.str = info.Attributes.ToString()
            End Select
            Return 0
        End Function
    End Class
End Class

''' <summary>
''' The detail calls of a shell folder (IShellFolder2).
''' </summary>
Friend Interface ShellFolderInterface
    Sub GetDetailsEx(ByVal pidl As IntPtr, ByRef key As PropertyKey, ByRef value As Object)
    Function GetDetailsOf(ByVal pidl As IntPtr, ByVal column As UShort, ByRef details As ShellStringBuffer) As Integer
End Interface

''' <summary>
''' The text of one detail of an item (SHELLDETAILS).
''' </summary>
Friend Structure ShellStringBuffer
    Public str As String
End Structure

''' <summary>
''' A shell property: its format id and its number within the format.
''' </summary>
Friend Structure PropertyKey
    Public FormatId As Guid
    Public PropertyId As Integer
End Structure
