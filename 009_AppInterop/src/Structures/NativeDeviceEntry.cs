using System.Runtime.InteropServices;
using App.Interop.Native;

namespace App.Interop.Structures;

/// <summary>
/// CharSet.Ansi makes LPTStr and ByValTStr marshal as single-byte strings, so Description occupies
/// 80 bytes inline.
/// </summary>
[StructLayout(LayoutKind.Sequential, CharSet = CharSet.Ansi)]
public struct NativeDeviceEntry
{
    public NativeHandleInfo Header;
    [MarshalAs(UnmanagedType.LPTStr)]
    public string Name;
    /// <summary>
    /// Inline buffer of 80 characters including the terminator; longer text is truncated when
    /// marshalled.
    /// </summary>
    [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 80)]
    public string Description;
    public nint Token;
    public NativeDescriptor Metadata;
    public nint Context;
}
