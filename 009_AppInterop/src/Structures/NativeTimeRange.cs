using System.Runtime.InteropServices;

namespace App.Interop.Structures;

/// <summary>
/// Two longs follow a pointer; on 32-bit the native side may expect padding, so keep types as
/// declared.
/// </summary>
[StructLayout(LayoutKind.Sequential)]
public struct NativeTimeRange
{
    public nint Owner;
    public long Start;
    public long End;
    public int Kind;
}
