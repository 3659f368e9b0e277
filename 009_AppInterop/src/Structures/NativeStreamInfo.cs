using System.Runtime.InteropServices;

namespace App.Interop.Structures;

/// <summary>
/// A column's description, as IStorageInfoProvider.GetItemDetails fills it (packed to 1 byte).
/// </summary>
[StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
public struct NativeStreamInfo
{
    public NativeObjectRef Column;
    public ushort ValueType;
    public uint Format;
    public uint Width;
    public uint State;

    [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 80)]
    public string Title;

    [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 128)]
    public string Description;
}
