Imports System.Runtime.InteropServices
Imports Shell.a.b
Imports Shell.TripleHandler
Imports MineLor.Interop.Enums

Namespace Shell.Interop
    ''' <summary>
    ''' shell32: dropped files, icons, file information, change notices, special folders, item
    ''' lists, file operations and the icon picker.
    ''' </summary>
    Public NotInheritable Class NativeShell
        Private Sub New()
        End Sub

        Public Declare Unicode Function DragQueryFile Lib "shell32" Alias "DragQueryFileW" (ByVal hDrop As IntPtr, ByVal index As Integer, ByVal buffer As String, ByVal size As Integer) As Integer
        Public Declare Unicode Function ExtractIconEx Lib "shell32" Alias "ExtractIconExW" (ByVal fileName As String, ByVal index As Integer, ByRef largeIcon As IntPtr, ByRef smallIcon As IntPtr, ByVal count As Integer) As Integer
        Public Declare Sub SHChangeNotify Lib "shell32" (ByVal eventId As ShellChangeEvent, ByVal flags As ShellChangeFlags, ByVal item1 As IntPtr, ByVal item2 As IntPtr)
        Public Declare Unicode Function SHGetFileInfo Lib "shell32" Alias "SHGetFileInfoW" (ByVal path As String, ByVal attributes As NativeEnums.FileAttributeFlags, <[In], Out> ByVal info As NativeStructs.FileInfoData, ByVal size As Integer, ByVal flags As NativeEnums.FileInfoFlags) As IntPtr
        Public Declare Unicode Function SHEvaluateSystemCommandTemplate Lib "shell32" (ByVal command As String, ByRef application As IntPtr, ByRef commandLine As IntPtr, ByRef parameters As IntPtr) As Integer
        Public Declare Unicode Function SHGetSpecialFolderPath Lib "shell32" Alias "SHGetSpecialFolderPathW" (ByVal owner As IntPtr, ByVal buffer As String, ByVal folder As CSIDL, ByVal create As Boolean) As Boolean
        Public Declare Function SHGetSpecialFolderLocation Lib "shell32" (ByVal owner As IntPtr, ByVal folder As CSIDL, ByRef pidl As IntPtr) As Integer
        Public Declare Unicode Function ILCreateFromPath Lib "shell32" Alias "ILCreateFromPathW" (ByVal path As String) As IntPtr
        Public Declare Unicode Function SHSimpleIDListFromPath Lib "shell32" (ByVal path As String) As IntPtr
        Public Declare Sub ILFree Lib "shell32" (ByVal pidl As IntPtr)
        Public Declare Function SHOpenFolderAndSelectItems Lib "shell32" (ByVal folder As IntPtr, ByVal count As Integer, ByVal items As IntPtr(), ByVal flags As Integer) As Integer
        Public Declare Unicode Function PickIconDlg Lib "shell32" (ByVal owner As IntPtr, ByVal fileName As String, ByVal size As Integer, ByRef index As Integer) As Boolean
        Public Declare Unicode Function SHFileOperation Lib "shell32" Alias "SHFileOperationW" (ByRef operation As FileOperationData) As Integer
    End Class
End Namespace
