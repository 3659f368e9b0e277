' Static helpers over native shell calls: evaluating command templates, running file operations,
' resolving special folders, opening Explorer with items selected, and showing the icon picker.
' The bool-taking wrappers build a ShellFlags combination and pass it to a flag-taking overload.
' The selection methods build PIDLs for a folder and its items, pass them to SelectPidls, and free
' every PIDL afterwards. String results are read back from null-padded buffers and cut at the
' first null.
Imports System.Runtime.InteropServices
Imports MineLor.Interop

Namespace Shell

Partial Public NotInheritable Class ShellOperations

Public Shared Function CanEvaluateCommand(ByVal command As String) As Boolean
    Dim lpApplication, lpParams, lpDir As IntPtr
    ' Assigning to the function name sets the result, which is True only when the call returns
    ' zero.
    CanEvaluateCommand = Interop.NativeShell.SHEvaluateSystemCommandTemplate(command, lpApplication, lpParams, lpDir) = 0
End Function
''' <summary>
''' Evaluates the specified command template and returns the application, parameters and working directory it names.
''' </summary>
''' <param name="cmd">Template from which to retrieve the information.</param>
''' <param name="app">Receives the name of the application to be launched.</param>
''' <param name="param">Receives any parameters required by app to open the specified file. This variable can be null.</param>
''' <param name="dir">Receives the working directory specified in the command template.</param>
''' <returns>Zero if the function succeeds; otherwise an error value.</returns>
Public Shared Function EvaluateCommandTemplate(ByVal cmd As String, ByRef app As String, Optional ByRef param As String = Nothing, Optional ByRef dir As String = Nothing) As UInteger
    Dim lpApp, lpParam, lpDir As IntPtr
    EvaluateCommandTemplate = Interop.NativeShell.SHEvaluateSystemCommandTemplate(cmd, lpApp, lpParam, lpDir)
    ' Each string is copied into a managed string before the shell's copy is freed below.
    app = Marshal.PtrToStringUni(lpApp)
    param = Marshal.PtrToStringUni(lpParam)
    dir = Marshal.PtrToStringUni(lpDir)
    ' FreeCoTaskMem does nothing for IntPtr.Zero, so outputs that were never filled are harmless
    ' to free.
    Marshal.FreeCoTaskMem(lpApp)
    Marshal.FreeCoTaskMem(lpParam)
    Marshal.FreeCoTaskMem(lpDir)
End Function

Public Shared Sub ExplorePath(ByVal path As String)
    ' Undo is off in this shorthand.
    ExploreFolder(path, False)
End Sub
Public Shared Sub ExploreFolder(ByVal path As String, ByVal allowUndo As Boolean)
    ' Confirmations, error dialogs and progress UI are all suppressed. FOF_ALLOWUNDO is added only
    ' when the caller asks for it.
    Dim fileOp As Interop.Enums.ShellFlags = Interop.Enums.ShellFlags.FOF_NOCONFIRMATION Or Interop.Enums.ShellFlags.FOF_NOERRORUI Or Interop.Enums.ShellFlags.FOF_SILENT
    If allowUndo Then fileOp = fileOp Or Interop.Enums.ShellFlags.FOF_ALLOWUNDO
    ExploreFolder(path, fileOp)
End Sub
''' <summary>
''' Converts a Win32 error code into a matching .NET exception and always throws. Codes 1223 and 995
''' both become OperationCanceledException, and any unlisted code becomes an IOException carrying
''' the system's message text for that code.
''' </summary>
Private Shared Sub RaiseError(ByVal errorCode As Integer)
    Select Case errorCode
        Case 2
            Throw New System.IO.FileNotFoundException
        Case 3
            Throw New System.IO.DirectoryNotFoundException
        Case 5
            Throw New System.UnauthorizedAccessException
        Case 206
            Throw New System.IO.PathTooLongException
        Case 15
            Throw New System.IO.DriveNotFoundException
        Case 1223, 995
            Throw New System.OperationCanceledException
        Case Else
            Throw New System.IO.IOException(New System.ComponentModel.Win32Exception(errorCode).Message, System.Runtime.InteropServices.Marshal.GetHRForLastWin32Error)
    End Select
End Sub

Public Shared Sub ExploreItems(ByVal paths() As String)
    ExploreItemsWithOptions(paths, False)
End Sub
Public Shared Sub ExploreItemsWithOptions(ByVal paths() As String, ByVal allowUndo As Boolean)
    ' Unlike ExploreFolder, FOF_SILENT is left out here, so the shell may still show progress.
    Dim fileOp As Interop.Enums.ShellFlags = Interop.Enums.ShellFlags.FOF_NOCONFIRMATION Or Interop.Enums.ShellFlags.FOF_NOERRORUI
    If allowUndo Then fileOp = fileOp Or Interop.Enums.ShellFlags.FOF_ALLOWUNDO
    ExploreItemsWithOptions(paths, fileOp)
End Sub


Public Shared Sub LaunchWithVerb(ByVal sFile As String, ByVal dFile As String)
    ' Errors and folder-creation prompts are hidden, while other confirmations can still appear.
    LaunchWithVerb(sFile, dFile, Interop.Enums.ShellFlags.FOF_NOERRORUI Or Interop.Enums.ShellFlags.FOF_NOCONFIRMMKDIR)
End Sub
Public Shared Sub RunVerb(ByVal sFile As String, ByVal dFile As String, ByVal noConfirm As Boolean, ByVal allowUndo As Boolean)
    Dim fileOp As Interop.Enums.ShellFlags
    ' When noConfirm is False, fileOp stays zero. For example, noConfirm False with allowUndo True
    ' sends only FOF_ALLOWUNDO.
    If noConfirm Then fileOp = Interop.Enums.ShellFlags.FOF_NOCONFIRMATION Or Interop.Enums.ShellFlags.FOF_NOERRORUI Or Interop.Enums.ShellFlags.FOF_NOCONFIRMMKDIR Or Interop.Enums.ShellFlags.FOF_SILENT
    If allowUndo Then fileOp = fileOp Or Interop.Enums.ShellFlags.FOF_ALLOWUNDO
    LaunchWithVerb(sFile, dFile, fileOp)
End Sub

Public Shared Sub LaunchItemsWithVerb(ByVal sFiles() As String, ByVal dFile As String)
    LaunchItemsWithVerb(sFiles, dFile, Interop.Enums.ShellFlags.FOF_NOERRORUI Or Interop.Enums.ShellFlags.FOF_NOCONFIRMMKDIR)
End Sub

Public Shared Function GetSpecialFolderPath(ByVal folder As Enums.CSIDL) As String
    ' 260 null characters give the call room to write a path. The result is cut at the first null,
    ' and "" is returned when the call fails.
    Dim lpBuffer As String = New String(vbNullChar, 260)
    If Interop.NativeShell.SHGetSpecialFolderPath(IntPtr.Zero, lpBuffer, folder, False) Then
        Return lpBuffer.Remove(lpBuffer.IndexOf(vbNullChar))
    Else : Return ""
    End If
End Function
Public Shared Function GetSpecialFolderLocation(ByVal hwndOwner As IntPtr, ByVal folder As Enums.CSIDL) As IntPtr
    ' The PIDL is written through the function's own return variable. The shell allocates it, and
    ' freeing it is the caller's job.
    Interop.NativeShell.SHGetSpecialFolderLocation(IntPtr.Zero, folder, GetSpecialFolderLocation)
End Function
Public Shared Function GetSpecialFolderItem(ByVal folder As Enums.CSIDL) As IntPtr
    Return GetSpecialFolderLocation(System.IntPtr.Zero, folder)
End Function

Public Shared Sub SelectItemsInFolder(ByVal ParamArray fileName() As String)
    ' All items are selected inside the folder of the first name. An empty call fails here with
    ' IndexOutOfRangeException.
    Dim sPath As String = IO.Path.GetDirectoryName(fileName(0))
    Dim sPathPidl As IntPtr = Interop.NativeShell.ILCreateFromPath(sPath)
    Dim fileNameLen As Integer = fileName.Length
    ' VB array bounds are upper indexes, so this holds fileNameLen PIDLs.
    Dim fileNamePidl(fileNameLen - 1) As IntPtr
    For i As Integer = 0 To fileNameLen - 1
        fileNamePidl(i) = Interop.NativeShell.SHSimpleIDListFromPath(fileName(i))
    Next
    ' The PIDLs are freed only after SelectPidls returns, because the shell reads them during the
    ' call.
    SelectPidls(sPathPidl, fileNamePidl)
    Interop.NativeShell.ILFree(sPathPidl)
    For i As Integer = 0 To fileNameLen - 1
        Interop.NativeShell.ILFree(fileNamePidl(i))
    Next
End Sub

Public Shared Sub SelectNamedItems(ByVal path As String, ByVal ParamArray name() As String)
    Dim pathPidl As IntPtr = Interop.NativeShell.ILCreateFromPath(path)
    Dim namePidlLen As Integer = name.Length
    Dim namePidl(namePidlLen - 1) As IntPtr
    For i As Integer = 0 To namePidlLen - 1
        ' Each name is joined to the folder with a backslash: "C:\Data" and "a.txt" give
        ' "C:\Data\a.txt".
        namePidl(i) = Interop.NativeShell.SHSimpleIDListFromPath(path & "\" & name(i))
    Next
    SelectPidls(pathPidl, namePidl)
    Interop.NativeShell.ILFree(pathPidl)
    For i As Integer = 0 To namePidlLen - 1
        Interop.NativeShell.ILFree(namePidl(i))
    Next
End Sub
Public Shared Sub SelectPidls(ByVal path As IntPtr, ByVal ParamArray namePidl() As IntPtr)
    ' COM is initialized on the calling thread because SHOpenFolderAndSelectItems is a COM-based
    ' shell call.
    Interop.OleNative.CoInitialize(IntPtr.Zero)
    Interop.NativeShell.SHOpenFolderAndSelectItems(path, namePidl.Length, namePidl, 0)
End Sub

Public Shared Function ShowIconPicker(ByVal filter As String, ByVal index As Integer) As String
    ' IntPtr.Zero leaves the dialog without an owner window.
    Return ShowIconPickerForHandle(IntPtr.Zero, filter, index)
End Function
Public Shared Function ShowIconPickerForForm(ByVal owner As Form, ByVal filter As String, ByVal index As Integer) As String
    Return ShowIconPickerForHandle(owner.Handle, filter, index)
End Function
Public Shared Function ShowIconPickerForHandle(ByVal hwndOwner As IntPtr, ByVal filter As String, ByVal index As Integer) As String
    Dim maxPath As Integer = 260
    ' Padding gives the dialog a writable buffer of 260 characters for the file it returns.
    filter = filter.PadRight(maxPath, vbNullChar)
    If Interop.NativeShell.PickIconDlg(hwndOwner, filter, maxPath, index) Then
        ' The chosen file is cut at its first null and joined with index after the call, as in
        ' "icons.dll,3". "" means the dialog was cancelled.
        Return filter.Remove(filter.IndexOf(vbNullChar)) & "," & index
    End If
    Return ""
End Function

End Class
End Namespace
