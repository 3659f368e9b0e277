' Wraps a path or a bare extension and answers shell questions about it: type name, icon location,
' icon, and associated executable or command. The constructor stores the name and sets a flag when
' the name is an extension alone. Every query branches on that flag. Type names come from reused
' file-info data filled by the shell call. Association strings come from a two-pass buffer query.
Imports System.IO
Imports App.Text
Imports Shell.TripleHandler

Namespace Shell
    Partial Public NotInheritable Class ShellFileInfo
        ' Fields
        Private file As String
        ''' <summary>
        ''' Created on first load and then reused, so each call refills the same structure with the
        ''' fields its flags request.
        ''' </summary>
        Private _fileInfo As NativeStructs.FileInfoData
        Private _isDir As String

        ' Methods
        Public Sub New(ByVal filename As String)
            If filename Is Nothing Then Throw New NullReferenceException()
            file = filename
            ' True only when the last dot is the first character, as in ".txt"; "a.txt" gives 1
            ' and "readme" gives -1, so both are false.
            _isDir = (filename.LastIndexOf("."c) = 0)
        End Sub

        Private Sub LoadFileInfo(ByVal flags As NativeEnums.FileInfoFlags)
            If _fileInfo Is Nothing Then _fileInfo = New NativeStructs.FileInfoData()
            ' A bare extension names no file, so the use-file-attributes flag makes the shell
            ' answer from the name alone rather than the disk.
            If _isDir Then
                NativeShell.SHGetFileInfo(file, NativeEnums.FileAttributeFlags.Normal, _fileInfo, NativeStructs.FileInfoData.Size, flags Or NativeEnums.FileInfoFlags.UseFileAttributes)
            Else
                NativeShell.SHGetFileInfo(file, NativeEnums.FileAttributeFlags.None, _fileInfo, NativeStructs.FileInfoData.Size, flags)
            End If
        End Sub

        Public ReadOnly Property IconLocation(Optional ByVal includeIndex As Boolean = False) As String
            Get
                If _isDir Then Return ShellHelper.GetDefaultIconLocation(file)
                Dim iconIndex As Integer
                Dim iconLoc As String
                Dim extractIcon As NativeIconApi.IExtractIcon
                Dim outFlags As NativeIconApi.IExtractIcon.GilOutputFlags
                ' An existing folder asks its shell object for an icon extractor; other paths fall
                ' through to the helper lookup.
                If Directory.Exists(file) Then
                    Dim folder As New ShellObject(file)
                    extractIcon = DirectCast(folder.QueryInterface(NativeGuids.IID_IExtractIcon), NativeIconApi.IExtractIcon)
                    iconLoc = New String(ChrW(0), 1024)
                    extractIcon.GetIconLocation(NativeIconApi.IExtractIcon.GilInputFlags.None, iconLoc, iconLoc.Length, iconIndex, outFlags)
                    ' The extractor writes into the null-filled buffer, and the text is cut at the
                    ' first null.
                    iconLoc = iconLoc.Remove(iconLoc.IndexOf(ChrW(0)))
                    If Not includeIndex Then Return iconLoc
                    Return iconLoc & "," & iconIndex
                End If
                Return ShellHelper.GetIconLocationForPath(file)
            End Get
        End Property

        Public ReadOnly Property Icon(Optional ByVal includeIndex As Boolean = False) As Icon
            Get
                Dim handle As IntPtr = GetIconHandle(includeIndex)
                ' A zero handle, or one the icon class rejects, yields Nothing rather than an
                ' exception.
                If handle = IntPtr.Zero Then Return Nothing
                Dim result As Icon

                Try
                    result = System.Drawing.Icon.FromHandle(handle)
                Catch e As Exception
                    result = Nothing
                End Try

                Return result
            End Get
        End Property

        Public ReadOnly Property DisplayName() As String
            Get
                LoadFileInfo(NativeEnums.FileInfoFlags.TypeName)
                Return TextUtils.TrimAtNull(_fileInfo.TypeName)
            End Get
        End Property

        Private Function QueryAssociation(ByVal assocString As NativeEnums.AssocStr) As String
            ' Extension-only names pass whole, so ".txt" and "C:\a.txt" both query ".txt".
            Dim extName As String = If(_isDir, file, Path.GetExtension(file))

            Dim length As Integer
            Dim typeName As String
            ' This first pass has no buffer and only reports the required length for the second
            ' pass.
            NativeIconApi.AssocQueryString(NativeEnums.AssocFlags.None, assocString, extName, Nothing, Nothing, length)
            typeName = New String(ChrW(0), length)

            ' A result of zero means success; any failure returns an empty string.
            If NativeIconApi.AssocQueryString(NativeEnums.AssocFlags.None, assocString, extName, Nothing, typeName, length) = 0 Then
                Return TextUtils.TrimAtNull(typeName)
            End If
            Return ""
        End Function

        Public ReadOnly Property AssociatedExecutable() As String
            Get
                Return QueryAssociation(NativeEnums.AssocStr.Executable)
            End Get
        End Property

        Public ReadOnly Property AssociatedCommand() As String
            Get
                Return QueryAssociation(NativeEnums.AssocStr.Command)
            End Get
        End Property
    End Class
End Namespace
