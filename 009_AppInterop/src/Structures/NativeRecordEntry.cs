using System.Runtime.InteropServices;
using App.Interop.Native;

namespace App.Interop.Structures;

/// <summary>
/// Depth and Layer are 16-bit; values above 65535 cannot be stored and must not be written.
/// </summary>
[StructLayout(LayoutKind.Sequential)]
public struct NativeRecordEntry
{
    public int Id;

    public NativeTransferTarget Primary;

    public NativeTransferTarget Secondary;

    public NativeItemDetails Anchor;

    public NativeBinding Context;

    public int Code;

    public int Left;

    public int Top;

    public ushort Depth;

    public ushort Layer;
}
