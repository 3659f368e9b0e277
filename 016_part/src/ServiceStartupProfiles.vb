Imports System.IO
Imports System.Xml
Imports Microsoft.Win32

Friend NotInheritable Class ServiceStartupProfiles
    Private Shared s_primaryStartTypes As Dictionary(Of String, ServiceStartupType)
    Private Shared s_secondaryStartTypes As Dictionary(Of String, ServiceStartupType)

    Private Shared Sub LoadPrimaryStartTypes()
        If s_primaryStartTypes IsNot Nothing Then Return
        s_primaryStartTypes = New Dictionary(Of String, ServiceStartupType)
        Dim document As XmlDocument
        Dim reader As StringReader = Nothing
        Select Case SystemInfo.CurrentWindowsVersion
            Case WindowsVersion.WindowsXP
                reader = New StringReader(ServiceResources.ServiceXP)
            Case WindowsVersion.Windows7
                reader = New StringReader(ServiceResources.ServiceVista)
        End Select
        If reader Is Nothing Then Return
        document = New XmlDocument()
        document.XmlResolver = Nothing
        document.Load(reader)
        Dim serviceName As String
        Dim root As XmlNodeList = document.ChildNodes(0).ChildNodes
        For Each node As XmlNode In root
            serviceName = node.Attributes("ServiceName").Value
            s_primaryStartTypes.Add(serviceName, CType(CInt(node.Attributes("StartupType").Value), ServiceStartupType))
        Next
        reader.Close()
    End Sub

    Private Shared Sub LoadSecondaryStartTypes()
        If s_secondaryStartTypes IsNot Nothing Then Return
        s_secondaryStartTypes = New Dictionary(Of String, ServiceStartupType)
        Dim document As XmlDocument
        Dim reader As StringReader = Nothing
        Select Case SystemInfo.CurrentWindowsVersion
            Case WindowsVersion.WindowsXP
                reader = New StringReader(ServiceResources.ServiceXPRcm)
            Case WindowsVersion.Windows7
                reader = New StringReader(ServiceResources.ServiceVista)
        End Select
        If reader Is Nothing Then Return
        document = New XmlDocument()
        document.XmlResolver = Nothing
        document.Load(reader)
        Dim serviceName As String
        Dim root As XmlNodeList = document.ChildNodes(0).ChildNodes
        For Each node As XmlNode In root
            serviceName = node.Attributes("ServiceName").Value
            s_secondaryStartTypes.Add(serviceName, CType(CInt(node.Attributes("StartupType").Value), ServiceStartupType))
        Next
        reader.Close()
    End Sub

    Public Shared Function ContainsPrimaryService(ByVal serviceName As String) As Boolean
        LoadPrimaryStartTypes()
        Return s_primaryStartTypes.ContainsKey(serviceName)
    End Function

    Public Shared Sub ApplyPrimaryStartTypes()
        LoadPrimaryStartTypes()
        For Each keyName As String In s_primaryStartTypes.Keys
            Dim key As String = ServiceRegistry.ServicesRegistryPath & "\" & keyName
            If RegistryHelper.KeyExists(key) Then
                Try
                    Registry.SetValue(key, "Start", CInt(s_primaryStartTypes(keyName)))
                Catch
                End Try
            End If
        Next
    End Sub

    Public Shared Sub ApplySecondaryStartTypes()
        LoadSecondaryStartTypes()
        For Each keyName As String In s_secondaryStartTypes.Keys
            Dim key As String = ServiceRegistry.ServicesRegistryPath & "\" & keyName
            If RegistryHelper.KeyExists(key) Then
                Try
                    Registry.SetValue(key, "Start", CInt(s_secondaryStartTypes(keyName)))
                Catch
                End Try
            End If
        Next
    End Sub
End Class
