using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace App.Interop.ComInterfaces;

/// <summary>
/// Single-method interface; the slot follows the IUnknown methods.
/// </summary>
[ComImport]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
[Guid("000214e8-0000-0000-c000-000000000046")]
public interface ISimpleCallback
{
    [PreserveSig]
    int InvokeCallback([In]

        nint first, [In]

        nint second, [In]

        nint third);
}
