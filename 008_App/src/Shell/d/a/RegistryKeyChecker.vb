Imports System.IO
Imports Microsoft.Win32

Namespace Shell.d.a
    ''' <summary>
    ''' Checks and deletions on an open registry key.
    ''' </summary>
    Public NotInheritable Class RegistryKeyChecker
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Deletes the key with all its subkeys, through its parent. The key must be below a hive.
        ''' </summary>
        Public Shared Sub amb(ByVal key As RegistryKey)
            Dim last As Integer = key.Name.LastIndexOf("\"c)
            RegistryHelper.OpenKeyWithAccess(key.Name.Substring(0, last), True).DeleteSubKeyTree(key.Name.Substring(last + 1))
        End Sub

        ''' <summary>
        ''' Whether the key holds the value. A missing value throws when throwIfMissing is set.
        ''' </summary>
        Public Shared Function amb(ByVal key As RegistryKey, ByVal valueName As String, ByVal throwIfMissing As Boolean) As Boolean
            If key.GetValue(valueName, Nothing) IsNot Nothing Then Return True
            If throwIfMissing Then Throw New IOException("ValueName doesn't exist")
            Return False
        End Function

        ''' <summary>
        ''' Whether the key holds the value with that kind of data.
        ''' </summary>
        Public Shared Function amb(ByVal key As RegistryKey, ByVal valueName As String, ByVal kind As RegistryValueKind, Optional ByVal throwIfMissing As Boolean = False) As Boolean
            Return amb(key, valueName, throwIfMissing) AndAlso key.GetValueKind(valueName) = kind
        End Function

        ''' <summary>
        ''' Deletes the values; a name the key lacks is passed over.
        ''' </summary>
        Public Shared Sub amb(ByVal key As RegistryKey, ByVal valueNames As String())
            For Each name As String In valueNames
                key.DeleteValue(name, False)
            Next
        End Sub
    End Class
End Namespace
