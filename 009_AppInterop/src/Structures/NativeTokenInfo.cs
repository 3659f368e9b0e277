using System.Runtime.InteropServices;

namespace App.Interop.Structures;

/// <summary>
/// Pointer and Reserved are pointer-sized, so total size depends on process bitness.
/// </summary>
[StructLayout(LayoutKind.Sequential)]
public struct NativeTokenInfo
{
    public nint Pointer;
    public int Size;
    public int Flags;
    public int Index;
    public int Version;
    public nint Reserved;
}
