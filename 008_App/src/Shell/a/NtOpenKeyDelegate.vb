Imports System.Runtime.InteropServices

Namespace Shell.a
    ''' <summary>
    ''' ntdll's NtOpenKey: opens a key by its native path (OBJECT_ATTRIBUTES); 0 is success.
    ''' </summary>
    <UnmanagedFunctionPointer(CallingConvention.StdCall)>
    Public Delegate Function NtOpenKeyDelegate(ByRef keyHandle As IntPtr, ByVal access As Integer, ByVal objectAttributes As IntPtr) As Integer
End Namespace
