using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace App.Interop.ComInterfaces;

/// <summary>
/// Return values are nint, matching a pointer-sized native result rather than a 32-bit HRESULT.
/// </summary>
[ComImport]
[Guid("000214fa-0000-0000-c000-000000000046")]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
public interface IEntryLookup
{
    [PreserveSig]
    nint LookupEntry([In] EntryLookupFlags flags, [In][MarshalAs(UnmanagedType.LPWStr)] string buffer, [In] int bufferLength, [In][Out] ref int index, [In][Out] ref EntryOptionFlags options);

    [PreserveSig]
    nint LookupEntryByName([In][MarshalAs(UnmanagedType.LPWStr)] string name, [In] int index, [In][Out] ref nint first, [In][Out] ref nint second, [In] int size);

    /// <summary>
    /// Bit flags; values may be combined with bitwise OR.
    /// </summary>
    [Flags]
    public enum EntryLookupFlags
    {
        Normal = 1,
        ReadOnly = 2,
        Archive = 32,
        Device = 64,
        Temporary = 128,
        Sparse = 512
    }

    /// <summary>
    /// Values are distinct bits, so they may be combined.
    /// </summary>
    [Flags]
    public enum EntryOptionFlags
    {
        Exact = 1,
        Approximate = 2,
        Partial = 4,
        Wildcard = 8,
        Reverse = 16,
        Strict = 512,
        Recursive = 1024
    }
}
