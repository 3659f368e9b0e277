using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using App.Interop.Native;
using App.Interop.Structures;

namespace App.Interop.ComInterfaces;

/// <summary>
/// Slot order here is inherited by IAdvancedSink and IExtendedSink, so changes shift their methods
/// too.
/// </summary>
[ComImport]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
[Guid("000214e4-0000-0000-c000-000000000046")]
public interface IDataObjectHandler
{
    [PreserveSig]
    int EnumerateData([In] nint handle, [In] uint index, [In] uint first, [In] uint last, [In] NativeDataRequest request);

    [PreserveSig]
    int SetDataFormat([In] NativeFormatInfo format);

    [PreserveSig]
    int ProcessDataRequest([In] int command, [In] NativeFormatSpec spec, [In][Out] ref int reserved, nint buffer, [In] int length);
}
