using System.Runtime.InteropServices;
using App.Interop.Native;

namespace App.Interop.Structures;

/// <summary>
/// Two ushort fields pack into four bytes before Data; changing either type moves Data's offset.
/// </summary>
[StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
public struct NativeEventRecord
{
    public ushort Index;
    public ushort Order;
    public NativeCompactData Data;
    public int Code;
    public nint Argument;
}
