using System.Runtime.InteropServices;
using App.Interop.Native;

namespace App.Interop.Structures;

/// <summary>
/// Source and Target are pointer-sized, so offsets of the int fields differ between 32-bit and
/// 64-bit processes.
/// </summary>
[StructLayout(LayoutKind.Sequential)]
public struct NativeBufferDescriptor
{
    public nint Source;
    public nint Target;
    public int Width;
    public int Height;
    public int Offset;
    public int Size;
    public NativeRegion Format;
}
