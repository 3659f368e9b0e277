using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace App.Interop.ComInterfaces;

/// <summary>
/// PreserveSig methods return the raw HRESULT; failures do not throw.
/// </summary>
[ComImport]
[Guid("0c6c4200-c589-11d0-999a-00c04fd655e1")]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
public interface IPathResolver
{
    [PreserveSig]
    int ResolvePath([In][MarshalAs(UnmanagedType.LPWStr)] string path, [In] int flags);

    /// <summary>
    /// start and end are both read and written, so callers must initialise them before the call.
    /// </summary>
    [PreserveSig]
    int ResolveHandleRange([In] nint handle, [In] int flags, [In][Out] ref int start, [In][Out] ref int end);

    [PreserveSig]
    int ResolveStatus([In][Out] ref int status);
}
