namespace App.Interop.Native;

/// <summary>
/// The window messages a context menu handler is handed (IAdvancedSink, IExtendedSink) or sends
/// to Explorer's windows.
/// </summary>
public enum NativeEventSource : uint
{
    WM_DRAWITEM = 0x2B,
    WM_MEASUREITEM = 0x2C,
    WM_INITMENUPOPUP = 0x117,
    WM_MENUCHAR = 0x120,
    CWM_GETISHELLBROWSER = 0x407,
    LVM_GETITEMCOUNT = 0x1004,
    LVM_GETITEMSTATE = 0x102C,
    LVM_GETSELECTEDCOUNT = 0x1032
}
