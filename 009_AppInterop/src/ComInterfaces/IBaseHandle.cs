using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace App.Interop.ComInterfaces;

/// <summary>
/// QueryHandleInterface, AddHandleRef and ReleaseHandleRef occupy the first three slots and must
/// stay in this order.
/// </summary>
[ComImport]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
[Guid("00000000-0000-0000-C000-000000000046")]
public interface IBaseHandle
{
    [MethodImpl(MethodImplOptions.PreserveSig)]
    int QueryHandleInterface([In] ref System.Guid interfaceId, [In] [Out]

        ref nint result);

    [MethodImpl(MethodImplOptions.PreserveSig)]
    int AddHandleRef();

    [PreserveSig]
    int ReleaseHandleRef();
}
