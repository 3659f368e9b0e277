Imports System.Runtime.InteropServices

Namespace Shell
    ''' <summary>
    ''' The structures and flags of the shell's file-information and association calls, as
    ''' ShellFileInfo imports them.
    ''' </summary>
    Public NotInheritable Class TripleHandler
        Private Sub New()
        End Sub

        Public NotInheritable Class NativeStructs
            Private Sub New()
            End Sub

            ''' <summary>
            ''' The native SHFILEINFO that SHGetFileInfo fills.
            ''' </summary>
            <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
            Public Class FileInfoData
                Public Shared ReadOnly Size As Integer = Marshal.SizeOf(GetType(FileInfoData))
                Public IconHandle As IntPtr
                Public IconIndex As Integer
                Public Attributes As Integer
                <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public DisplayName As String
                <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public TypeName As String
            End Class
        End Class

        Public NotInheritable Class NativeEnums
            Private Sub New()
            End Sub

            <Flags()>
            Public Enum FileInfoFlags
                LargeIcon = &H0
                SmallIcon = &H1
                UseFileAttributes = &H10
                Icon = &H100
                TypeName = &H400
            End Enum

            Public Enum FileAttributeFlags
                None = 0
                Normal = &H80
            End Enum

            Public Enum AssocStr
                Command = 1
                Executable = 2
            End Enum

            Public Enum AssocFlags
                None = 0
            End Enum
        End Class
    End Class
End Namespace
