Imports System.Runtime.InteropServices
Imports Shell.TripleHandler

Namespace Shell.Interop
    ''' <summary>
    ''' shlwapi: icon locations and file associations; and the shell's icon interface.
    ''' </summary>
    Public NotInheritable Class NativeIconApi
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Cuts ",index" off the path in the buffer and returns the index.
        ''' </summary>
        Public Declare Unicode Function PathParseIconLocation Lib "shlwapi" Alias "PathParseIconLocationW" (ByVal iconFile As String) As Integer
        ''' <summary>
        ''' A DllImport, not a Declare: Mono cannot pass a Nothing string through a Declare, and
        ''' the first call passes Nothing for extra and buffer to learn the size.
        ''' </summary>
        <DllImport("shlwapi", CharSet:=CharSet.Unicode, EntryPoint:="AssocQueryStringW")> _
        Public Shared Function AssocQueryString(ByVal flags As NativeEnums.AssocFlags, ByVal kind As NativeEnums.AssocStr, ByVal association As String, ByVal extra As String, ByVal buffer As String, ByRef size As Integer) As Integer
        End Function

        ''' <summary>
        ''' The shell's IExtractIconW.
        ''' </summary>
        <ComImport(), Guid("000214FA-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)>
        Public Interface IExtractIcon
            <PreserveSig()>
            Function GetIconLocation(ByVal flags As GilInputFlags, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef iconFile As String, ByVal size As Integer, ByRef index As Integer, ByRef outFlags As GilOutputFlags) As Integer
            <PreserveSig()>
            Function Extract(<MarshalAs(UnmanagedType.LPWStr)> ByVal iconFile As String, ByVal index As Integer, ByRef largeIcon As IntPtr, ByRef smallIcon As IntPtr, ByVal iconSizes As Integer) As Integer

            <Flags()>
            Enum GilInputFlags
                None = 0
                OpenIcon = 1
                ForShell = 2
            End Enum

            <Flags()>
            Enum GilOutputFlags
                None = 0
                SimulateDoc = 1
                PerInstance = 2
                PerClass = 4
                NotFileName = 8
                DontCache = 16
            End Enum
        End Interface
    End Class
End Namespace
