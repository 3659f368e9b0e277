Imports System.IO
Imports System.Text

Namespace c
    ''' <summary>
    ''' A shortcut (.lnk) file: reads the path it points to and writes a new shortcut, in the
    ''' file format of Windows shortcuts (header, link info with the local base path, and the
    ''' relative path string).
    ''' </summary>
    Public Class ShellLink
        Private Const HeaderSize As Integer = &H4C
        Private Const HasLinkTargetIDList As Integer = &H1
        Private Const HasLinkInfo As Integer = &H2
        Private Const HasName As Integer = &H4
        Private Const HasRelativePath As Integer = &H8
        Private Const HasArguments As Integer = &H20
        Private Const IsUnicode As Integer = &H80
        Private Shared ReadOnly LinkClsid As New Guid("00021401-0000-0000-C000-000000000046")

        Private ReadOnly _linkFile As String
        Private _targetPath As String

        ''' <summary>
        ''' An existing shortcut is read at once; a new one starts with no target.
        ''' </summary>
        Public Sub New(ByVal linkFile As String)
            _linkFile = linkFile
            If File.Exists(linkFile) Then _targetPath = ReadTarget(File.ReadAllBytes(linkFile))
        End Sub

        Public Property TargetPath As String
            Get
                Return _targetPath
            End Get
            Set(ByVal value As String)
                _targetPath = value
            End Set
        End Property

        ''' <summary>
        ''' The command-line arguments the shortcut passes to its target.
        ''' </summary>
        Public Property Arguments As String

        ''' <summary>
        ''' The application ID the taskbar groups the started program's windows by.
        ''' </summary>
        Public Property AppUserModelId As String

        Private Function ReadTarget(ByVal data As Byte()) As String
            Dim flags As Integer = BitConverter.ToInt32(data, &H14)
            Dim pos As Integer = HeaderSize
            If (flags And HasLinkTargetIDList) <> 0 Then pos += 2 + BitConverter.ToUInt16(data, pos)
            If (flags And HasLinkInfo) <> 0 Then
                Dim infoSize As Integer = BitConverter.ToInt32(data, pos)
                Dim infoHeaderSize As Integer = BitConverter.ToInt32(data, pos + 4)
                If (BitConverter.ToInt32(data, pos + 8) And 1) <> 0 Then
                    If infoHeaderSize >= &H24 Then
                        Return ReadUnicodeZ(data, pos + BitConverter.ToInt32(data, pos + &H1C)) & ReadUnicodeZ(data, pos + BitConverter.ToInt32(data, pos + &H20))
                    End If
                    Return ReadAnsiZ(data, pos + BitConverter.ToInt32(data, pos + &H10)) & ReadAnsiZ(data, pos + BitConverter.ToInt32(data, pos + &H18))
                End If
                pos += infoSize
            End If
            ' Without a local path the target is the relative path, from the shortcut's folder.
            Dim unicode As Boolean = (flags And IsUnicode) <> 0
            If (flags And HasName) <> 0 Then pos += 2 + BitConverter.ToUInt16(data, pos) * If(unicode, 2, 1)
            If (flags And HasRelativePath) = 0 Then Return Nothing
            Dim length As Integer = BitConverter.ToUInt16(data, pos)
            Dim relative As String = If(unicode, Encoding.Unicode.GetString(data, pos + 2, length * 2), Encoding.Default.GetString(data, pos + 2, length))
            Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(_linkFile)), relative))
        End Function

        Private Shared Function ReadAnsiZ(ByVal data As Byte(), ByVal start As Integer) As String
            Dim stop_ As Integer = Array.IndexOf(data, CByte(0), start)
            Return Encoding.Default.GetString(data, start, stop_ - start)
        End Function

        Private Shared Function ReadUnicodeZ(ByVal data As Byte(), ByVal start As Integer) As String
            Dim stop_ As Integer = start
            Do While data(stop_) <> 0 OrElse data(stop_ + 1) <> 0
                stop_ += 2
            Loop
            Return Encoding.Unicode.GetString(data, start, stop_ - start)
        End Function

        ''' <summary>
        ''' Writes the shortcut file, pointing at TargetPath.
        ''' </summary>
        Public Sub Create()
            Dim basePath As Byte() = Encoding.Default.GetBytes(_targetPath & vbNullChar)
            Dim basePathUnicode As Byte() = Encoding.Unicode.GetBytes(_targetPath & vbNullChar)
            Const infoHeader As Integer = &H24, volumeIdSize As Integer = &H11
            Dim localOffset As Integer = infoHeader + volumeIdSize
            Dim suffixOffset As Integer = localOffset + basePath.Length
            Dim unicodeOffset As Integer = suffixOffset + 1
            Dim unicodeSuffixOffset As Integer = unicodeOffset + basePathUnicode.Length
            Using stream As New MemoryStream(), writer As New BinaryWriter(stream)
                writer.Write(HeaderSize)
                writer.Write(LinkClsid.ToByteArray())
                writer.Write(HasLinkInfo Or IsUnicode Or If(String.IsNullOrEmpty(Arguments), 0, HasArguments))
                writer.Write(0) ' file attributes
                writer.Write(New Byte(23) {}) ' creation, access and write times
                writer.Write(0) ' file size
                writer.Write(0) ' icon index
                writer.Write(1) ' show normal
                writer.Write(New Byte(11) {}) ' hot key and reserved
                writer.Write(unicodeSuffixOffset + 2) ' link info size
                writer.Write(infoHeader)
                writer.Write(1) ' volume ID and local base path
                writer.Write(infoHeader)
                writer.Write(localOffset)
                writer.Write(0) ' no network path
                writer.Write(suffixOffset)
                writer.Write(unicodeOffset)
                writer.Write(unicodeSuffixOffset)
                writer.Write(volumeIdSize)
                writer.Write(3) ' fixed drive
                writer.Write(0) ' serial number
                writer.Write(&H10) ' label offset
                writer.Write(CByte(0)) ' empty label
                writer.Write(basePath)
                writer.Write(CByte(0)) ' empty suffix
                writer.Write(basePathUnicode)
                writer.Write(CShort(0)) ' empty unicode suffix
                If Not String.IsNullOrEmpty(Arguments) Then
                    writer.Write(CShort(Arguments.Length))
                    writer.Write(Encoding.Unicode.GetBytes(Arguments))
                End If
                If Not String.IsNullOrEmpty(AppUserModelId) Then WritePropertyStore(writer)
                writer.Write(0) ' terminal block
                File.WriteAllBytes(_linkFile, stream.ToArray())
            End Using
        End Sub

        ''' <summary>
        ''' The extra data block of the shortcut's properties, holding System.AppUserModel.ID
        ''' (property 5 of its format) as a Unicode string.
        ''' </summary>
        Private Sub WritePropertyStore(ByVal writer As BinaryWriter)
            Dim text As Byte() = Encoding.Unicode.GetBytes(AppUserModelId & vbNullChar)
            Dim padded As Integer = (text.Length + 3) And Not 3
            Dim valueSize As Integer = 4 + 4 + 1 + 2 + 2 + 4 + padded
            Dim storageSize As Integer = 4 + 4 + 16 + valueSize + 4
            writer.Write(8 + storageSize + 4)
            writer.Write(&HA0000009)
            writer.Write(storageSize)
            writer.Write(&H53505331) ' "1SPS"
            writer.Write(New Guid("9F4C2855-9F79-4B39-A8D0-E1D42DE1D5F3").ToByteArray())
            writer.Write(valueSize)
            writer.Write(5)
            writer.Write(CByte(0))
            writer.Write(CShort(&H1F)) ' VT_LPWSTR
            writer.Write(CShort(0))
            writer.Write(text.Length \ 2)
            writer.Write(text)
            writer.Write(New Byte(padded - text.Length - 1) {})
            writer.Write(0) ' end of the values
            writer.Write(0) ' end of the storages
        End Sub
    End Class
End Namespace
