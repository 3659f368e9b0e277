using System.Runtime.InteropServices;

namespace App.Interop.Structures;

/// <summary>
/// Wraps a single 64-bit value so it can be passed where a struct is required.
/// </summary>
[StructLayout(LayoutKind.Sequential)]
public struct NativeLargeValue
{
    public long Value;
}
