using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using App.Interop.Structures;

namespace App.Interop.ComInterfaces;

/// <summary>
/// Every method returns an HRESULT directly because of PreserveSig; callers must check it instead
/// of relying on exceptions.
/// </summary>
[ComImport]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
[Guid("E8025004-1C42-11d2-BE2C-00A0C9A83DA1")]
public interface IStorageInfoProvider
{
    [PreserveSig]
    int GetVolumeInfo([In][Out] ref NativePathInfo info);

    [PreserveSig]
    int GetItemDetails([In] int index, [In][Out] ref NativeStreamInfo details);

    /// <summary>
    /// value is marshalled as a VARIANT in both directions.
    /// </summary>
    [PreserveSig]
    int GetPropertyValue([In][Out] ref NativeObjectRef objectRef, [In][Out] ref NativePropertyKey key, [In][Out] ref object value);
}
