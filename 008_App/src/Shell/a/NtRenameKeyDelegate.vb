Imports System.Runtime.InteropServices
Imports Shell.a.b

Namespace Shell.a
    ''' <summary>
    ''' ntdll's NtRenameKey: gives an open key a new leaf name; 0 is success.
    ''' </summary>
    <UnmanagedFunctionPointer(CallingConvention.StdCall)>
    Public Delegate Function NtRenameKeyDelegate(ByVal keyHandle As IntPtr, ByVal newName As NativeUnicodeString) As Integer
End Namespace
