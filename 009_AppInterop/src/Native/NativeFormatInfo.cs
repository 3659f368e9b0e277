using System.Runtime.InteropServices;

namespace App.Interop.Native;

/// <summary>
/// The command the shell hands to IDataObjectHandler.SetDataFormat: a class, so it is passed by
/// pointer. Verb holds the command's offset when its high word is zero.
/// </summary>
[StructLayout(LayoutKind.Sequential)]
public class NativeFormatInfo
{
    public const uint ShiftDown = 0x10000000;
    public const uint ControlDown = 0x40000000;

    public int Size = Marshal.SizeOf(typeof(NativeFormatInfo));
    public uint Mask;
    public nint Window;
    public nint Verb;
    public nint Parameters;
    public nint Directory;
    public int Show;
    public uint HotKey;
    public nint Icon;
}
