using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace App.Interop.ComInterfaces;

/// <summary>
/// Methods without PreserveSig throw on a failing HRESULT instead of returning it.
/// </summary>
[ComImport]
[Guid("000214E2-0000-0000-C000-000000000046")]
[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
public interface IStreamAccessor
{
    void GetStreamHandle([Out] out nint handle);

    void SetStreamFlag([In] bool enabled);

    void OpenStream([In] nint handle, [In][Out] ref nint target);

    void ReadStreamBlock([In] nint first, [In] nint second, [In] nint third);

    void CloseStream([In] nint handle);

    void OpenNamedStream([In][MarshalAs(UnmanagedType.BStr)] string name);

    void SetStreamReadOnly([In] bool readOnly);

    void SeekStream([In] nint handle, [In] short mode);

    void SetStreamPosition([In] nint handle, [In] uint position);

    /// <summary>
    /// stream is passed by reference as an interface pointer, so the callee may replace it.
    /// </summary>
    void CopyStreamTo([In] long mode, [MarshalAs(UnmanagedType.Interface)]

        ref IStream stream);

    void GetStreamAt([In] uint index, [In][Out]

        ref nint handle);

    /// <summary>
    /// result is read and written; initialise it before calling.
    /// </summary>
    void ReadStreamChunk([In] uint id, [In] uint message, [In] short firstValue, [In] long secondValue, [In][Out]

        ref long result);

    void QueryStreamInfo([In][Out] ref IBufferTransfer transfer);

    void ApplyStreamInfo([In] IBufferTransfer transfer);

    void WriteStreamRange([In] nint handle, [In] uint offset, [In] uint length);
}
