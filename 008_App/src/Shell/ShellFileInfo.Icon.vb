Namespace Shell
    Partial Public NotInheritable Class ShellFileInfo
        ''' <summary>
        ''' The handle of the icon the shell shows for the file, large or small.
        ''' </summary>
        Private Function GetIconHandle(ByVal large As Boolean) As IntPtr
            LoadFileInfo(TripleHandler.NativeEnums.FileInfoFlags.Icon Or If(large, TripleHandler.NativeEnums.FileInfoFlags.LargeIcon, TripleHandler.NativeEnums.FileInfoFlags.SmallIcon))
            Return _fileInfo.IconHandle
        End Function
    End Class
End Namespace
