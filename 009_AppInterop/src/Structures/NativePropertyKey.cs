using System.Runtime.InteropServices;

namespace App.Interop.Structures;

/// <summary>
/// The item IStorageInfoProvider.GetPropertyValue is asked about: its attributes and full path.
/// </summary>
[StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
public struct NativePropertyKey
{
    public uint Flags;
    public uint Attributes;
    public uint Reserved;

    [MarshalAs(UnmanagedType.LPWStr)]
    public string Extension;

    [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 260)]
    public string File;
}
