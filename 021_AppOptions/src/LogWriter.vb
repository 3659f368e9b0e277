Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' The .reg backup of a replace or delete: header lines of text, then the keys and values as they
''' are before the change, and key lines such as "[-HKEY_CURRENT_USER\New]" that remove what the
''' change makes. Importing the file puts the registry back.
''' </summary>
Friend NotInheritable Class LogWriter
    Private ReadOnly _lines As New List(Of String)

    ''' <summary>
    ''' A line of text, as it is.
    ''' </summary>
    Public Sub AddLine(ByVal text As String)
        _lines.Add(text)
    End Sub

    ''' <summary>
    ''' A key line: "-" and a key name remove that key on import.
    ''' </summary>
    Public Sub WriteLine(ByVal keyLine As String)
        _lines.Add("[" & keyLine & "]")
    End Sub

    ''' <summary>
    ''' The key with its values and all its subkeys; a missing key writes nothing.
    ''' </summary>
    Public Sub BackupKey(ByVal keyPath As String)
        Dim key As RegistryKey = RegistryHelper.OpenKeyWithAccess(keyPath, False)
        If key IsNot Nothing Then WriteKey(key)
    End Sub

    Private Sub WriteKey(ByVal key As RegistryKey)
        _lines.Add("")
        _lines.Add("[" & key.Name & "]")
        For Each name As String In key.GetValueNames()
            _lines.Add(ValueLine(key, name))
        Next
        For Each name As String In key.GetSubKeyNames()
            WriteKey(key.OpenSubKey(name))
        Next
    End Sub

    ''' <summary>
    ''' One value, after its key's line when withKey is set; a missing value writes nothing.
    ''' </summary>
    Public Sub BackupValue(ByVal keyPath As String, ByVal valueName As String, ByVal withKey As Boolean)
        Dim key As RegistryKey = RegistryHelper.OpenKeyWithAccess(keyPath, False)
        If key Is Nothing OrElse key.GetValue(valueName) Is Nothing Then Return
        If withKey Then
            _lines.Add("")
            _lines.Add("[" & key.Name & "]")
        End If
        _lines.Add(ValueLine(key, valueName))
    End Sub

    ''' <summary>
    ''' "name"="text", "name"=dword:0000002a, "name"=hex:01,02, or hex(kind): with the bytes the
    ''' registry keeps for the other kinds; the default value is @.
    ''' </summary>
    Private Shared Function ValueLine(ByVal key As RegistryKey, ByVal name As String) As String
        Dim head As String = If(name.Length = 0, "@", Quote(name)) & "="
        Dim value As Object = key.GetValue(name, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)
        Dim kind As RegistryValueKind = key.GetValueKind(name)
        Select Case kind
            Case RegistryValueKind.String : Return head & Quote(CStr(value))
            Case RegistryValueKind.DWord : Return head & "dword:" & CInt(value).ToString("x8")
            Case RegistryValueKind.Binary : Return head & "hex:" & HexBytes(DirectCast(value, Byte()))
            Case Else : Return head & "hex(" & CInt(kind).ToString("x") & "):" & HexBytes(RegistryHelper.QueryBinaryValue(key.Name, name))
        End Select
    End Function

    Private Shared Function Quote(ByVal text As String) As String
        Return """" & text.Replace("\", "\\").Replace("""", "\""") & """"
    End Function

    Private Shared Function HexBytes(ByVal data As Byte()) As String
        Return String.Join(",", data.Select(Function(b) b.ToString("x2")))
    End Function

    ''' <summary>
    ''' Writes the file as the registry editor writes its own: its first line, then the lines.
    ''' </summary>
    Public Sub Save(ByVal filePath As String)
        File.WriteAllLines(filePath, New String() {"Windows Registry Editor Version 5.00"}.Concat(_lines), System.Text.Encoding.Unicode)
    End Sub
End Class
