using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using App.Interop.Native;

namespace App.Interop.ComInterfaces;

/// <summary>
/// Inherits IDataObjectHandler, so its three methods precede NotifyEvent in the vtable.
/// </summary>
[ComImport]
[Guid("000214f4-0000-0000-c000-000000000046")]
public interface IAdvancedSink : IDataObjectHandler
{
    [PreserveSig]
    int NotifyEvent([In] NativeEventSource source, [In] nint first, [In] nint second);
}
