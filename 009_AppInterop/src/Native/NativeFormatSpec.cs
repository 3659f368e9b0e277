namespace App.Interop.Native;

/// <summary>
/// The kind of text IDataObjectHandler.ProcessDataRequest is asked for.
/// </summary>
public enum NativeFormatSpec
{
    VERBA = 0,
    HELPTEXTA = 1,
    VERBW = 4,
    HELPTEXTW = 5
}
