' Stores settings as values under one registry key. The generic Read returns
' RegistryHelper.GetValue with the given default, the two-argument Read writes with SetValue, and
' OpenSection wraps a subkey opened or created by CreateSubKey.
Imports Shell.d.a

Namespace Shell
Public Class RegistrySettings
    Inherits ControlBinder
    Dim _registryKey As Microsoft.Win32.RegistryKey

    Public Sub New(ByVal registryKey As Microsoft.Win32.RegistryKey)
        MyBase.New()

        Me._registryKey = registryKey
    End Sub

    Public Overrides Function OpenSection(ByVal name As String) As ControlBinder
        Return New RegistrySettings(Me._registryKey.CreateSubKey(name))
    End Function

    Public Overrides Overloads Function Read(Of T)(ByVal name As String, ByVal defaultValue As T) As T
        Return RegistryHelper.GetValue(Of T)(Me._registryKey, name, defaultValue)
    End Function

    Public Overrides Overloads Sub Read(ByVal name As String, ByVal value As Object)
        Me._registryKey.SetValue(name, value)
    End Sub
End Class
End Namespace
