using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using App.Interop.Native;

namespace App.Interop.ComInterfaces;

/// <summary>
/// text is passed by reference as a wide string, so the callee may replace it.
/// </summary>
[ComImport]
[Guid("00021500-0000-0000-C000-000000000046")]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
public interface IStringResolver
{
    [PreserveSig]
    int ResolveStringRef(NativeReference reference, [MarshalAs(UnmanagedType.LPWStr)] ref string text);

    [PreserveSig]
    int ResolveReference(ref NativeReference reference);
}
