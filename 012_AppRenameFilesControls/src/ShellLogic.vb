''' <summary>
''' The columns of a special folder's details view, as its shell folder names them.
''' </summary>
Friend NotInheritable Class ShellLogic
    Private ReadOnly _folder As ShellFolderInterface

    Public Sub New(ByVal folder As MineLor.Interop.Enums.CSIDL)
        Dim child As IntPtr
        Dim pidl As IntPtr = ShellNative.ILCreateFromPath(Environment.GetFolderPath(CType(folder, Environment.SpecialFolder)))
        ShellNative.SHBindToParent(pidl, Global.Shell.Interop.NativeGuids.IID_IShellFolder2, _folder, child)
        ShellNative.ILFree(pidl)
    End Sub

    ''' <summary>
    ''' The column names by column number; skipEmpty leaves out the columns without a name.
    ''' </summary>
    Public Function GetAllDisplayName(ByVal skipEmpty As Boolean) As String()
        Dim names As New List(Of String)
        Dim details As ShellStringBuffer
        Dim column As UShort
        Do While _folder.GetDetailsOf(IntPtr.Zero, column, details) = 0
            Dim name As String = String.Empty
            PathNative.StrRetToStr(details.str, IntPtr.Zero, name)
            If Not (skipEmpty AndAlso name.Length = 0) Then names.Add(name)
            column += 1US
        Loop
        Return names.ToArray()
    End Function

    ''' <summary>
    ''' The named columns; the file system's folders name theirs in English.
    ''' </summary>
    Public Function GetAllEnglishDisplayName() As String()
        Return GetAllDisplayName(True)
    End Function
End Class
