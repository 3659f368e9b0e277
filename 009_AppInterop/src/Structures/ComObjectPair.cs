using System.Runtime.InteropServices;

namespace App.Interop.Structures;

/// <summary>
/// Layout is sequential, so entries and links must stay in this exact order to match native memory.
/// </summary>
[StructLayout(LayoutKind.Sequential)]
public struct ComObjectPair
{
    public NativeObjectEntry First;

    public NativeObjectLink FirstLink;

    public NativeObjectEntry Second;

    public NativeObjectLink SecondLink;

    public NativeObjectLink ThirdLink;
}
