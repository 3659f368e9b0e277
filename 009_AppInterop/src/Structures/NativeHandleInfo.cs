using System.Runtime.InteropServices;

namespace App.Interop.Structures;

/// <summary>
/// Handle is pointer-sized, so this struct is 16 bytes on 64-bit and 12 on 32-bit.
/// </summary>
[StructLayout(LayoutKind.Sequential)]
public struct NativeHandleInfo
{
    public nint Handle;
    public int Reserved;
    public int Length;
}
