using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace App.Interop.ComInterfaces;

/// <summary>
/// Method order defines vtable slots after the IUnknown methods.
/// </summary>
[ComImport]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
[Guid("00000114-0000-0000-C000-000000000046")]
public interface IFlushable
{
    void GetFlushHandle([Out] out nint handle);

    void SetFlushEnabled([In] bool enabled);
}
