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

        ''' <summary>
        ''' The data of a resource of the module, by name and type ("#835" names id 835), with its size
        ''' in bytes; zero when the module has none.
        ''' </summary>
        Public Function FindResourceData(ByVal name As String, ByVal type As String, ByRef size As Integer) As IntPtr
            Dim info As IntPtr = KernelNative.FindResource(hModule, name, type)
            If info = IntPtr.Zero Then Return IntPtr.Zero
            size = KernelNative.SizeofResource(hModule, info)
            Return KernelNative.LockResource(KernelNative.LoadResource(hModule, info))
        End Function

        Public Function FindResourceData(ByVal name As String, ByVal type As String) As IntPtr
            Return FindResourceData(name, type, 0)
        End Function

        ''' <summary>
        ''' The module's bitmap resource of that name.
        ''' </summary>
        Public Function LoadBitmap(ByVal name As String) As Bitmap
            Return Image.FromHbitmap(NativeMethods.LoadBitmap(hModule, name))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If ownsModule Then KernelNative.FreeLibrary(hModule)
        End Sub
    End Class
End Namespace
