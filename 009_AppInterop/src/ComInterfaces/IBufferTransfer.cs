using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using App.Interop.Structures;

namespace App.Interop.ComInterfaces;

/// <summary>
/// Mixing PreserveSig and throwing methods: only GetBufferLength and QueryBufferInterface return
/// their result directly.
/// </summary>
[ComImport]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
[Guid("000214E3-0000-0000-C000-000000000046")]
public interface IBufferTransfer
{
    void GetBufferHandle([Out] out nint handle);

    void SetBufferEnabled([In] bool enabled);

    /// <summary>
    /// Returns a long, so the native result is read as 64 bits on every platform.
    /// </summary>
    [PreserveSig]
    long GetBufferLength([In] nint handle);

    void SetBufferLocked([In] bool locked);

    void SetBufferSize([In] uint size);

    void FlushBuffer();

    void TransferBuffer([In] nint previous, [In] [Out]

        ref NativeBufferInfo info,
        [In] IStreamAccessor accessor, [In] [Out] ref NativeTransferTarget target, [In] [Out]

        ref nint handle);

    void CommitBuffer();

    void ReadBufferInfo(ref NativeBufferInfo info);

    void WriteBufferRange([In] long offset, [In] [Out]

        ref nint data, [In] int length);

    void ClearBuffer();

    void SetBufferOffset([In] nint handle, [In]

        uint offset);

    [PreserveSig]
    long QueryBufferInterface([In] uint kind, [In] ref System.Guid interfaceId,
        [In][Out]

        ref nint result);
}
