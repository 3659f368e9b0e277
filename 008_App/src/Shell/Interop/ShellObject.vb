Imports System.ComponentModel
Imports System.Runtime.InteropServices

Namespace Shell.Interop
    ''' <summary>
    ''' A file or folder as the shell sees it, to ask it for one of its interfaces.
    ''' </summary>
    Public NotInheritable Class ShellObject
        Private ReadOnly path As String

        Public Sub New(ByVal path As String)
            Me.path = path
        End Sub

        ''' <summary>
        ''' The item's parent folder hands out the interface, as for a right-click in Explorer.
        ''' </summary>
        Public Function QueryInterface(ByVal iid As Guid) As Object
            Dim pidl, lastItem, result As IntPtr
            Dim parent As IShellFolder = Nothing
            Dim hr As Integer = SHParseDisplayName(path, IntPtr.Zero, pidl, 0, 0)
            If hr <> 0 Then Throw New Win32Exception(hr)
            Try
                hr = SHBindToParent(pidl, NativeGuids.IID_IShellFolder, parent, lastItem)
                If hr <> 0 Then Throw New Win32Exception(hr)
                hr = parent.GetUIObjectOf(IntPtr.Zero, 1, New IntPtr() {lastItem}, iid, IntPtr.Zero, result)
                If hr <> 0 Then Throw New Win32Exception(hr)
                Return Marshal.GetObjectForIUnknown(result)
            Finally
                Marshal.FreeCoTaskMem(pidl)
            End Try
        End Function

        Private Declare Unicode Function SHParseDisplayName Lib "shell32" (ByVal name As String, ByVal bindContext As IntPtr, ByRef pidl As IntPtr, ByVal attributesIn As Integer, ByRef attributesOut As Integer) As Integer
        Private Declare Function SHBindToParent Lib "shell32" (ByVal pidl As IntPtr, ByRef iid As Guid, ByRef folder As IShellFolder, ByRef lastItem As IntPtr) As Integer

        ''' <summary>
        ''' IShellFolder up to GetUIObjectOf; the earlier slots keep the table's order.
        ''' </summary>
        <ComImport(), Guid("000214E6-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)>
        Private Interface IShellFolder
            <PreserveSig()> Function ParseDisplayName(ByVal owner As IntPtr, ByVal bindContext As IntPtr, <MarshalAs(UnmanagedType.LPWStr)> ByVal name As String, ByRef eaten As Integer, ByRef pidl As IntPtr, ByRef attributes As Integer) As Integer
            <PreserveSig()> Function EnumObjects(ByVal owner As IntPtr, ByVal flags As Integer, ByRef list As IntPtr) As Integer
            <PreserveSig()> Function BindToObject(ByVal pidl As IntPtr, ByVal bindContext As IntPtr, ByRef iid As Guid, ByRef result As IntPtr) As Integer
            <PreserveSig()> Function BindToStorage(ByVal pidl As IntPtr, ByVal bindContext As IntPtr, ByRef iid As Guid, ByRef result As IntPtr) As Integer
            <PreserveSig()> Function CompareIDs(ByVal lParam As IntPtr, ByVal pidl1 As IntPtr, ByVal pidl2 As IntPtr) As Integer
            <PreserveSig()> Function CreateViewObject(ByVal owner As IntPtr, ByRef iid As Guid, ByRef result As IntPtr) As Integer
            <PreserveSig()> Function GetAttributesOf(ByVal count As Integer, ByVal pidls As IntPtr(), ByRef attributes As Integer) As Integer
            <PreserveSig()> Function GetUIObjectOf(ByVal owner As IntPtr, ByVal count As Integer, ByVal pidls As IntPtr(), ByRef iid As Guid, ByVal reserved As IntPtr, ByRef result As IntPtr) As Integer
        End Interface
    End Class
End Namespace
