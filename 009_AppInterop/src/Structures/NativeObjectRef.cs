using System;
using System.Runtime.InteropServices;

namespace App.Interop.Structures;

/// <summary>
/// Names a column: a property set and an id in it.
/// </summary>
[StructLayout(LayoutKind.Sequential)]
public struct NativeObjectRef
{
    public Guid FormatId;
    public uint PropertyId;
}
