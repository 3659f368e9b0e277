using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace App.Interop.ComInterfaces;

/// <summary>
/// Method order fixes vtable slots; keep it unchanged.
/// </summary>
[ComImport]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
[Guid("000214F2-0000-0000-C000-000000000046")]
public interface IItemCursor
{
    /// <summary>
    /// fetched reports how many items were returned, which may be fewer than count at the end of
    /// the sequence.
    /// </summary>
    [PreserveSig]
    int NextItem([In] int count, [In][Out] ref nint item, [In][Out] ref int fetched);

    [PreserveSig]
    int SkipItems([In] int count);

    [PreserveSig]
    int ResetCursor();

    [PreserveSig]
    int CopyCursorTo([In][Out] ref IItemCursor cursor);
}
