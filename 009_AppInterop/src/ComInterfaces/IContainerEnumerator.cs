using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using App.Interop.Native;

namespace App.Interop.ComInterfaces;

/// <summary>
/// All methods return the raw HRESULT; none throw on failure.
/// </summary>
[ComImport]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
[Guid("000214E6-0000-0000-C000-000000000046")]
public interface IContainerEnumerator
{
    /// <summary>
    /// eaten, item and attributes are written back; attributes is also read on entry, so set it
    /// before the call.
    /// </summary>
    [PreserveSig]
    int FindContainerItem([In] nint owner, [In] nint context, [In][MarshalAs(UnmanagedType.LPWStr)]

        string displayName, [In][Out] ref int eaten, [In][Out] ref nint item, [In][Out] ref int attributes);

    [PreserveSig]
    int GetContainerItem([In] nint owner, [In][MarshalAs(UnmanagedType.U4)] NativeContainerFlags flags, [In][Out] ref

        IItemCursor cursor);

    [PreserveSig]
    int BindContainerObject([In] nint item, [In] nint context, [In] ref System.Guid interfaceId, [In][Out] ref IContainerEnumerator result);

    [PreserveSig]
    int CreateContainerObject([In] nint item, [In] nint context, [In] ref System.Guid interfaceId,

        nint result);

    [PreserveSig]
    int RemoveContainerItem([In] nint value,

        nint first, nint second);

    [PreserveSig]
    int GetContainerInfo([In] nint owner, [In] ref System.Guid interfaceId, [In][Out] ref IBaseHandle result);

    /// <summary>
    /// SizeParamIndex 0 makes count the length of items; they must match or the callee reads past
    /// the array.
    /// </summary>
    [PreserveSig]
    int ListContainerHandles(
        [In] int count,
        [In]
        [MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0)]

        nint[] items,
        [In][Out]

        ref NativeHandleList list);

    /// <summary>
    /// SizeParamIndex 0 names owner, not count, as the array length parameter.
    /// </summary>
    [PreserveSig]
    int EnumerateContainerHandles(
        [In] nint owner,
        [In] int count,
        [In]
        [MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0)]

        nint[] items, [In] ref System.Guid interfaceId, [In][Out] ref int reserved, [In][Out] ref IBaseHandle result);

    [PreserveSig]
    int SetContainerFlags([In] nint item, [In][MarshalAs(UnmanagedType.U4)] NativeServiceFlags flags,

        nint name);

    [PreserveSig]
    int RenameContainerItem([In] nint owner, nint item, [In][MarshalAs(UnmanagedType.LPWStr)] string name,
        [In][MarshalAs(UnmanagedType.U4)] NativeContainerFlags flags, [In][Out]

        ref nint result);
}
