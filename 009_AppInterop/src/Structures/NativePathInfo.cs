using System.Runtime.InteropServices;

namespace App.Interop.Structures;

/// <summary>
/// With CharSet.Unicode, FullPath is an inline buffer of 260 UTF-16 characters, 520 bytes.
/// </summary>
[StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
public struct NativePathInfo
{
    public uint LowPart;

    public uint HighPart;

    /// <summary>
    /// Holds at most 259 characters plus the terminating null; longer paths are truncated.
    /// </summary>
    [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 260)]
    public string FullPath;
}
