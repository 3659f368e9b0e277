using System.Runtime.InteropServices;

namespace App.Interop.Structures;

/// <summary>
/// A view's mode and flags.
/// </summary>
[StructLayout(LayoutKind.Sequential)]
public struct NativeBufferInfo
{
    public uint ViewMode;
    public uint Flags;
}
