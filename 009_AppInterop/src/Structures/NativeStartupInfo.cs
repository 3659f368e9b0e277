using System.Runtime.InteropServices;
using App.Interop.Native;

namespace App.Interop.Structures;

/// <summary>
/// Field order and types mirror the native layout; reordering or resizing any field shifts every
/// later offset the native side reads.
/// </summary>
[StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
public struct NativeStartupInfo
{
    public nint Instance;

    public nint Parent;

    public nint Owner;

    public nint Context;

    public int Flags;

    public int Mode;

    public int Width;

    public int Height;

    public NativeItemDetails Details;

    [MarshalAs(UnmanagedType.LPTStr)]
    public string Title;

    [MarshalAs(UnmanagedType.LPTStr)]
    public string Path;

    public NativeBinding Settings;
}
