Imports System.IO

Namespace Shell
    Partial Public NotInheritable Class ShellFileInfo
        ''' <summary>
        ''' The name Explorer shows for the item: a folder's name, a file's name without its
        ''' extension, or the path itself for a drive root.
        ''' </summary>
        Public ReadOnly Property Title As String
            Get
                Dim name As String = file.TrimEnd("\"c, "/"c)
                If Not Directory.Exists(file) Then name = Path.GetFileNameWithoutExtension(name) Else name = Path.GetFileName(name)
                Return If(name.Length = 0, file, name)
            End Get
        End Property
    End Class
End Namespace
