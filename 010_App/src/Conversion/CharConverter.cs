/*
 * Casts between integer codes and chars in both directions, with no range checks.
 */
namespace App.Conversion{public sealed class CharConverter {public static char ToChar(int code) {return (char)code;}
public static int ToCode(char character) {return (int)character;}
private CharConverter() {}
}
}
