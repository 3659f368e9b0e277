using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using App.Interop.Native;
using App.Interop.Structures;

namespace App.Interop.ComInterfaces;

/// <summary>
/// The first ten methods mirror IContainerEnumerator in the same order; the remaining slots follow
/// them and order must be kept.
/// </summary>
[ComImport]
[Guid("93F2F68C-1D1B-11d3-A30E-00C04F79ABD1")]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
public interface IGlobalServices
{
    [PreserveSig]
    int FindServiceItem([In]

        nint owner, [In] nint context, [In][MarshalAs(UnmanagedType.LPWStr)]

        string displayName, [In][Out] ref int eaten, [In][Out] ref nint item, [In][Out] ref int attributes);

    [PreserveSig]
    int GetServiceItem([In] nint owner, [In][MarshalAs(UnmanagedType.U4)] NativeContainerFlags flags, [In][Out] ref

        IItemCursor cursor);

    [PreserveSig]
    int BindServiceObject([In]

        nint item, [In] nint context, [In] ref System.Guid interfaceId, [In][Out] ref IContainerEnumerator result);

    [PreserveSig]
    int CreateServiceObject([In]

        nint item, [In] nint context, [In] ref System.Guid interfaceId,

        nint result);

    [PreserveSig]
    int RemoveServiceItem([In] nint value,

        nint first, nint second);

    [PreserveSig]
    int GetServiceInfo([In] nint owner, [In] ref System.Guid interfaceId, [In][Out] ref IBaseHandle result);

    /// <summary>
    /// SizeParamIndex 0 ties the array length to count; a mismatch makes the callee read outside
    /// items.
    /// </summary>
    [PreserveSig]
    int ListServiceHandles(
        [In] int count,
        [In]

        [MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0)]

        nint[] items,
        [In][Out]

        ref NativeHandleList list);

    /// <summary>
    /// SizeParamIndex 0 names owner here, so the array length is taken from owner rather than
    /// count.
    /// </summary>
    [PreserveSig]
    int EnumerateServiceHandles(
        [In] nint owner,
        [In] int count,
        [In]

        [MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0)]

        nint[] items, [In] ref System.Guid interfaceId, [In][Out] ref int reserved, [In][Out] ref IBaseHandle result);

    [PreserveSig]
    int SetServiceFlags([In] nint item, [In][MarshalAs(UnmanagedType.U4)] NativeServiceFlags flags,

        nint name);

    [PreserveSig]
    int RenameServiceItem(
        [In]

        nint owner,
        [In]

        nint item,
        [In][MarshalAs(UnmanagedType.LPWStr)]

        string name,
        [In][MarshalAs(UnmanagedType.U4)] NativeContainerFlags flags,
        [In][Out]

        ref nint result);

    /// <summary>
    /// serviceId is only written by the callee; its value is meaningful only when the returned
    /// HRESULT indicates success.
    /// </summary>
    [PreserveSig]
    int GetServiceId([Out] out System.Guid serviceId);

    [PreserveSig]
    int ReadServiceHandle([In][Out] ref nint handle);

    /// <summary>
    /// first and second are read and written; initialise both before calling.
    /// </summary>
    [PreserveSig]
    int GetServiceCounters([In]

        int reserved, [In] [Out]

        ref uint first, [In] [Out]

        ref uint second);

    /// <summary>
    /// column is 16-bit, so column numbers above 65535 cannot be passed.
    /// </summary>
    [PreserveSig]
    int QueryServiceRecord([In]

        ushort column, [In][Out] ref NativeServiceRecord record);

    /// <summary>
    /// value is marshalled as a VARIANT and may be replaced by the callee.
    /// </summary>
    [PreserveSig]
    int GetServiceProperty(

        nint item, [In] [Out] ref NativeObjectRef objectRef,
        [In] [Out]

        ref object value);

    [PreserveSig]
    int SetServiceProperty(

        nint item, [In] ushort column,
        [In] [Out]

        ref NativePropertyValue value);

    [PreserveSig]
    int SetServiceRecord([In] ushort column, [In] [Out]

        ref NativeObjectRef objectRef);
}
