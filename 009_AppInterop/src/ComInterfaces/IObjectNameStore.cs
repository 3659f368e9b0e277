using System.Runtime.InteropServices;
using App.Interop.Native;
using App.Interop.Structures;

namespace App.Interop.ComInterfaces;

/// <summary>
/// Method order defines the vtable slots; inserting, removing or reordering methods calls the wrong
/// native function.
/// </summary>
[ComImport]
[Guid("000214F9-0000-0000-C000-000000000046")]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
public interface IObjectNameStore
{
    /// <summary>
    /// A string marked Out is immutable in .NET, so text written by the callee is not seen by the
    /// caller through this parameter.
    /// </summary>
    void ReadItemBuffer([Out][MarshalAs(UnmanagedType.LPWStr)] string buffer, int bufferLength, ref

        NativeItemInfo itemInfo, NativeQueryOptions options);

    void GetItemHandle(ref nint handle);
    void SetItemHandle(nint handle);
    void ReadNameBuffer([Out][MarshalAs(UnmanagedType.LPWStr)] string buffer, int bufferLength);
    void SetName([MarshalAs(UnmanagedType.LPWStr)] string name);
    void ReadTitleBuffer([Out][MarshalAs(UnmanagedType.LPWStr)] string buffer, int bufferLength);
    void SetTitle([MarshalAs(UnmanagedType.LPWStr)] string title);
    void ReadDescriptionBuffer([Out][MarshalAs(UnmanagedType.LPWStr)] string buffer, int bufferLength);
    void SetDescription([MarshalAs(UnmanagedType.LPWStr)] string description);
    void GetShortValue(ref short value);
    void SetShortValue(short value);
    void GetIntValue(ref int value);
    void SetIntValue(int value);
    /// <summary>
    /// index receives a value back from the callee because it is passed by reference.
    /// </summary>
    void ReadLocationBuffer([Out][MarshalAs(UnmanagedType.LPWStr)] string buffer, int bufferLength, ref

        int index);
    void ReadPathBuffer([MarshalAs(UnmanagedType.LPWStr)] string path, int value);
    void ReadExtensionBuffer([MarshalAs(UnmanagedType.LPWStr)] string extension, int value);
    void ResolveItem(nint handle, NativeSinkOptions options);
    void RemovePath([MarshalAs(UnmanagedType.LPWStr)] string path);
}
