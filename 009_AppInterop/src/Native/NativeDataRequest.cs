namespace App.Interop.Native;

/// <summary>
/// What the shell asks of IDataObjectHandler.EnumerateData: the low word holds the request kind.
/// </summary>
[System.Flags]
public enum NativeDataRequest : uint
{
    DEFAULTONLY = 0x1,
    LOWORD = 0xFFFF
}
