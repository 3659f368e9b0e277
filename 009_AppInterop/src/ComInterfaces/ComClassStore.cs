using System.Runtime.InteropServices;

namespace App.Interop.ComInterfaces;

/// <summary>
/// The class IClassFactoryHost is created from.
/// </summary>
[ComImport]
[Guid("56FDF344-FD6D-11d0-958A-006097C9A090")]
public class ComClassStore
{
}
