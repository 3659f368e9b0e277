Imports System.ComponentModel
Imports System.Runtime.InteropServices

Namespace Shell.Interop
    ''' <summary>
    ''' A module (exe or dll) opened for its icons, strings and exported functions. A module the
    ''' process already has is used as it is; any other is loaded as data and freed on Dispose.
    ''' </summary>
    Public NotInheritable Class IconResource
        Implements IDisposable

        Private Const LOAD_LIBRARY_AS_DATAFILE As Integer = 2
        Private ReadOnly fileName As String
        Private ReadOnly hModule As IntPtr
        Private ReadOnly ownsModule As Boolean

        ''' <exception cref="Win32Exception">The module cannot be opened.</exception>
        Public Sub New(ByVal fileName As String)
            Me.fileName = fileName
            hModule = KernelNative.GetModuleHandle(fileName)
            If hModule = IntPtr.Zero Then
                hModule = KernelNative.LoadLibraryEx(fileName, IntPtr.Zero, LOAD_LIBRARY_AS_DATAFILE)
                If hModule = IntPtr.Zero Then Throw New Win32Exception()
                ownsModule = True
            End If
        End Sub

        ''' <summary>
        ''' index counts the icons in the file; a negative index is a resource id.
        ''' </summary>
        Public Function GetIcon(ByVal index As Integer, ByVal width As Integer, ByVal height As Integer) As Icon
            Dim handle As IntPtr
            If NativeMethods.PrivateExtractIcons(fileName, index, width, height, handle, IntPtr.Zero, 1, 0) <= 0 OrElse handle = IntPtr.Zero Then Return Nothing
            Return Icon.FromHandle(handle)
        End Function

        ''' <summary>
        ''' The string with this id in the module's string table, or "" when there is none.
        ''' </summary>
        Public Function GetString(ByVal id As Integer) As String
            Dim buffer As String = New String(ChrW(0), 1024)
            Dim length As Integer = NativeMethods.LoadString(hModule, id, buffer, buffer.Length)
            Return buffer.Substring(0, length)
        End Function

        ''' <summary>
        ''' The exported function of that name as a delegate, or Nothing when the module lacks it.
        ''' </summary>
        Public Function a(Of TDelegate As Class)(ByVal exportName As String) As TDelegate
            Dim address As IntPtr = KernelNative.GetProcAddress(hModule, exportName)
            If address = IntPtr.Zero Then Return Nothing
            Return DirectCast(CObj(Marshal.GetDelegateForFunctionPointer(address, GetType(TDelegate))), TDelegate)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If ownsModule Then KernelNative.FreeLibrary(hModule)
        End Sub
    End Class
End Namespace
