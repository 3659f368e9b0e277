using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using App.Interop.Native;

namespace App.Interop.ComInterfaces;

/// <summary>
/// No InterfaceType is given, so the default dual layout applies unless declared elsewhere; base
/// methods come first in the vtable.
/// </summary>
[ComImport]
[Guid("BCFCE0A0-EC17-11D0-8D10-00A0C90F2719")]
public interface IExtendedSink : IAdvancedSink
{
    [PreserveSig]
    int SubmitEvent([In] NativeEventSource source, [In] nint first, [In] nint second, [In][Out] ref nint result);
}
