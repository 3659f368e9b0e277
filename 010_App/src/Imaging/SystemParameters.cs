/*
 * Wraps the Win32 SystemParametersInfo call to read and write boolean and integer system settings.
 * Action 72 on read and 73 on write pass a size-prefixed two-int block, and other actions pass the
 * value directly or by pointer.
 */
using System;
using System.Runtime.InteropServices;
namespace App.Imaging {public sealed class SystemParameters {[DllImport("user32.dll",EntryPoint="SystemParametersInfo",CharSet=CharSet.Auto)]
private static extern unsafe bool SystemParametersInfo(uint action,uint param,void*data,int flags);
public static unsafe bool QueryBoolParameter(int action){InfoBlock info;
int result=0;
int code=action;
if (code==72){info=default(InfoBlock);
info.Size=sizeof(InfoBlock);
SystemParametersInfo((uint)action,(uint)(sizeof(InfoBlock)),(void*)(&info),2);
return !(info.Value==0);
}SystemParametersInfo((uint)action,0,(void*)(&result),0);
return result!=0;
}
/// <summary>
/// Actions 37 and 75 carry the flag in the param argument. Any other action not listed passes the
/// flag as the pointer value itself.
/// </summary>
public static unsafe bool SetBoolParameter(int action,bool value){uint flag;
InfoBlock info;
int code=action;
switch (code) {
case 37:
case 75:flag=0u;
if (value){flag=1u;
}return SystemParametersInfo((uint)action,flag,null,2);
case 73:info.Size=sizeof(InfoBlock);
if (value){info.Value=1;
}else {info.Value=0;
}return SystemParametersInfo((uint)action,(uint)(sizeof(InfoBlock)),(void*)(&info),2);
default:flag=0u;
if (value){flag=1u;
}return SystemParametersInfo((uint)action,0,(void*)(UIntPtr)flag,2);
}}
public static unsafe bool SetIntParameter(int action,int value){return SystemParametersInfo((uint)action,0,(void*)(&value),2);
}
/// <summary>
/// Reads a null-terminated UTF-16 string from the pointer.
/// </summary>
public static unsafe string StringFromPointer(IntPtr pointer){return new string((char*)(void*)pointer);
}
private SystemParameters() {}
public struct InfoBlock {public int Size;
public int Value;
}
}
}
