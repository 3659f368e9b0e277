/*
 * Replaces every pixel that exactly matches one ARGB color, either with transparent or with a
 * given color. It locks the whole bitmap for read and write, reads its memory as 32-bit integers,
 * and unlocks it afterwards.
 */
using System.Drawing;
using System.Drawing.Imaging;
namespace App.Imaging {public class BitmapColor {public static unsafe void ReplaceColorWithTransparent(Bitmap bitmap,Color color){BitmapData data=bitmap.LockBits(new Rectangle(0,0,bitmap.Width,bitmap.Height),ImageLockMode.ReadWrite,bitmap.PixelFormat);{int oldColor=color.ToArgb();
int newColor=Color.Transparent.ToArgb();
// A 4x3 bitmap gives count 12, and the pixels are visited in memory order.
int count=bitmap.Width*bitmap.Height;
int*pixels=(int*)(void*)data.Scan0;
for (int index=0;index<count;index++){if (pixels[index]==oldColor){pixels[index]=newColor;
}}
}bitmap.UnlockBits(data);
}
/// <summary>
/// Works the same way as the method above, but writes the caller's replacement color instead of
/// transparent.
/// </summary>
public static unsafe void ReplaceColor(Bitmap bitmap,Color color,Color replacement){BitmapData data=bitmap.LockBits(new Rectangle(0,0,bitmap.Width,bitmap.Height),ImageLockMode.ReadWrite,bitmap.PixelFormat);{int oldColor=color.ToArgb();
int newColor=replacement.ToArgb();
int count=bitmap.Width*bitmap.Height;
int*pixels=(int*)(void*)data.Scan0;
for (int index=0;index<count;index++){if (pixels[index]==oldColor){pixels[index]=newColor;
}}
}bitmap.UnlockBits(data);
}
public BitmapColor() {}
}
}
