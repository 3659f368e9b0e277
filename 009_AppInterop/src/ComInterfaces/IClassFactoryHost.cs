using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace App.Interop.ComInterfaces;

/// <summary>
/// CoClass lets the interface be instantiated with new, which creates ComClassStore.
/// </summary>
[ComImport]
[Guid("56FDF342-FD6D-11d0-958A-006097C9A090")]
[CoClass(typeof(ComClassStore))]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
public interface IClassFactoryHost
{
    [PreserveSig]
    nint GetFactoryHandle();

    [PreserveSig]
    nint SetFactoryHandle([In] nint handle);

    [PreserveSig]
    nint CreateFactoryInstance([In] nint handle);

    [PreserveSig]
    nint DestroyFactoryInstance([In] nint handle);

    [PreserveSig]
    nint LockFactory([In] nint handle);
}
