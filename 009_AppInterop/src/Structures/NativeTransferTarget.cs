using System.Runtime.InteropServices;

namespace App.Interop.Structures;

/// <summary>
/// A rectangle in window coordinates.
/// </summary>
[StructLayout(LayoutKind.Sequential)]
public struct NativeTransferTarget
{
    public int Left;
    public int Top;
    public int Right;
    public int Bottom;
}
