' Creates, removes and reads directory junctions by sending reparse point control codes to a
' directory handle. Each public method opens the directory through OpenReparsePoint, so the handle
' refers to the reparse point itself rather than its target. It closes the handle after one
' DeviceIoControl call. ReparseBuffer mirrors the mount point layout: an 8-byte header, four
' 16-bit name fields and a path buffer holding the UTF-16 substitute name prefixed with "\??\".
Imports System.Runtime.InteropServices
Imports System.Text

Friend NotInheritable Class JunctionNative
    Private Const ERROR_NOT_A_REPARSE_POINT As Integer = 4390
    Private Const ERROR_REPARSE_ATTRIBUTE_CONFLICT As Integer = 4391
    Private Const ERROR_INVALID_REPARSE_DATA As Integer = 4392
    Private Const ERROR_REPARSE_TAG_INVALID As Integer = 4393
    Private Const ERROR_REPARSE_TAG_MISMATCH As Integer = 4394
    Private Const FSCTL_SET_REPARSE_POINT As Integer = &H900A4
    Private Const FSCTL_GET_REPARSE_POINT As Integer = &H900A8
    Private Const FSCTL_DELETE_REPARSE_POINT As Integer = &H900AC
    Private Const IO_REPARSE_TAG_MOUNT_POINT As UInteger = &HA0000003UI
    Private Const NonInterpretedPathPrefix As String = "\??\"

    Private Sub New()
    End Sub

    '<summary>
    'Create a junction in the directory of <paramref name="path"/> pointing to <paramref name="target"/>
    '</summary>
    '<param name="path">full path of the junction to create, should be non-existent</param>
    '<param name="target">target of the junction (full path)</param>
    Public Shared Function CreateJunction(ByVal path As String, ByVal target As String) As Boolean
        If Not PathNative.PathIsDirectory(target) Then Return False

        Dim bytesReturned As Integer
        Dim handle, buffer As IntPtr
        Dim size As Integer
        Dim data As ReparseBuffer
        Dim success As Boolean
        Dim targetBytes As Byte()
        Dim counter As Integer
        Dim candidate As String
        ' An existing path is never reused, and numbering starts at 2. For example, with "D:\Link"
        ' and "D:\Link (2)" both present, the junction becomes "D:\Link (3)".
        If PathNative.PathFileExists(path) Then
            counter = 1
            Do
                counter += 1
                candidate = path & " (" & counter & ")"
            Loop While PathNative.PathFileExists(candidate)
            path = path & " (" & counter & ")"
        End If

        ' A junction is an empty directory carrying a reparse point, so the directory is created
        ' first and the reparse data is attached afterwards.
        If Not FileNative.CreateDirectory(path, IntPtr.Zero) Then Return False

        handle = OpenReparsePoint(path, FileAccessFlags.FileGenericWrite)
        If handle = IntPtr.Zero OrElse handle = New IntPtr(-1) Then Return False

        ' Example: target "C:\Data" becomes "\??\C:\Data", 11 characters or 22 bytes.
        ' ReparseDataLength is then 34, which is 8 bytes of name fields plus two 2-byte
        ' terminators. PrintNameOffset is 24, just past the substitute name's terminator, and the
        ' input size is 42 including the 8-byte header. The print name stays empty, and both
        ' terminators are the zeros of the fresh path buffer.
        targetBytes = Encoding.Unicode.GetBytes(NonInterpretedPathPrefix & target)
        data.ReparseTag = IO_REPARSE_TAG_MOUNT_POINT
        data.ReparseDataLength = CUShort(targetBytes.Length + 12)
        data.SubstituteNameOffset = 0
        data.SubstituteNameLength = CUShort(targetBytes.Length)
        data.PrintNameOffset = CUShort(targetBytes.Length + 2)
        data.PrintNameLength = 0
        data.PathBuffer = New Byte(16368) {}
        Array.Copy(targetBytes, data.PathBuffer, targetBytes.Length)
        size = Marshal.SizeOf(data)
        buffer = Marshal.AllocHGlobal(size)
        Marshal.StructureToPtr(data, buffer, True)
        success = FileNative.DeviceIoControl(handle, FSCTL_SET_REPARSE_POINT, buffer, targetBytes.Length + 20, IntPtr.Zero, 0, bytesReturned, IntPtr.Zero)
        Marshal.FreeHGlobal(buffer)
        FileNative.CloseHandle(handle)
        Return success
    End Function

    '<summary>
    'Delete the junction at <paramref name="path"/>
    '</summary>
    '<param name="path">full path of the junction to delete, should exist</param>
    Public Shared Function RemoveJunction(ByVal path As String) As Boolean
        If Not PathNative.PathIsDirectory(path) Then Return False

        Dim bytesReturned As Integer
        Dim handle As IntPtr = OpenReparsePoint(path, FileAccessFlags.FileGenericWrite)
        Dim buffer As IntPtr
        Dim size As Integer
        Dim data As ReparseBuffer
        data.ReparseTag = IO_REPARSE_TAG_MOUNT_POINT
        data.ReparseDataLength = 0
        data.PathBuffer = New Byte(16368) {}
        size = Marshal.SizeOf(data)
        buffer = Marshal.AllocHGlobal(size)
        Marshal.StructureToPtr(data, buffer, False)
        ' Deleting a reparse point needs only the 8-byte header, carrying the matching tag and a
        ' data length of zero.
        Dim success As Boolean = FileNative.DeviceIoControl(handle, FSCTL_DELETE_REPARSE_POINT, buffer, 8, IntPtr.Zero, 0, bytesReturned, IntPtr.Zero)
        Marshal.FreeHGlobal(buffer)
        FileNative.CloseHandle(handle)
        ' The directory is removed only after its reparse point is gone, so Directory.Delete acts
        ' on the empty directory rather than through the junction.
        If success Then System.IO.Directory.Delete(path)
        Return success
    End Function

    '<summary>
    'Get the target of the junction at <paramref name="path"/>.
    '</summary>
    '<param name="path">full path of the junction, should exist</param>
    Public Shared Function GetJunctionTarget(ByVal path As String) As String
        Dim handle As IntPtr = OpenReparsePoint(path, FileAccessFlags.FileGenericRead)
        Dim target As String = GetTarget(handle)
        FileNative.CloseHandle(handle)
        Return target
    End Function

#Region "API stuff"
    Private Shared Function OpenReparsePoint(ByVal path As String, ByVal access As FileAccessFlags) As IntPtr
        Return FileNative.CreateFile(path, access, FileShareMode.Read Or FileShareMode.Write Or FileShareMode.Delete, IntPtr.Zero, CreationDisposition.OpenExisting, FileFlagsAttributes.BackupSemantics Or FileFlagsAttributes.OpenReparsePoint, IntPtr.Zero)
    End Function

    ''' <summary>
    ''' Returns Nothing when the control call fails or the tag is not a mount point. Otherwise it
    ''' returns the substitute name with "\??\" removed, for example "C:\Data". The Finally block
    ''' frees the buffer on every path.
    ''' </summary>
    Private Shared Function GetTarget(ByVal handle As IntPtr) As String
        Dim bytesReturned As Integer
        Dim size As Integer = Marshal.SizeOf(GetType(ReparseBuffer))
        Dim buffer As IntPtr = Marshal.AllocHGlobal(size)
        Try
            If Not FileNative.DeviceIoControl(handle, FSCTL_GET_REPARSE_POINT, IntPtr.Zero, 0, buffer, size, bytesReturned, IntPtr.Zero) Then Return Nothing
            Dim data As ReparseBuffer = CType(Marshal.PtrToStructure(buffer, GetType(ReparseBuffer)), ReparseBuffer)
            If data.ReparseTag <> IO_REPARSE_TAG_MOUNT_POINT Then Return Nothing
            ' The offset and length are in bytes and are relative to PathBuffer, which starts
            ' right after the 16-byte fixed part.
            Dim target As String = Encoding.Unicode.GetString(data.PathBuffer, data.SubstituteNameOffset, data.SubstituteNameLength)
            If target.StartsWith(NonInterpretedPathPrefix) Then target = target.Substring(NonInterpretedPathPrefix.Length)
            Return target
        Finally
            Marshal.FreeHGlobal(buffer)
        End Try
    End Function

    Private Structure ReparseBuffer
        Public ReparseTag As UInteger
        Public ReparseDataLength As UShort
        Public Reserved As UShort
        Public SubstituteNameOffset As UShort
        Public SubstituteNameLength As UShort
        Public PrintNameOffset As UShort
        Public PrintNameLength As UShort
        ''' <summary>
        ''' 16368 bytes plus the 16-byte fixed part make 16384 bytes for the whole structure.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16368)>
        Public PathBuffer As Byte()
    End Structure
#End Region
End Class
