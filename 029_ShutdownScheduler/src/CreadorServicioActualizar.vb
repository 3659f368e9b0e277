' Declares COM interop types: two IUnknown-based interfaces, sequential-layout structures and
' enums that serve as their parameter and field types. IComStore.Bind takes an IComContainer, so
' the two interfaces are used together, and several container methods pass SystemTime values by
' reference. Nearly every method is marked PreserveSig and returns an Integer status, so native
' failures arrive as return values the caller must check rather than as exceptions.
Imports System.Runtime.InteropServices

''' <summary>
''' The Guid is the interface ID the runtime uses when casting a COM object to this type. With an
''' IUnknown-only interface, vtable slots follow declaration order after the three IUnknown slots,
''' so reordering, inserting or removing a member shifts every later call onto the wrong native
''' method.
''' </summary>
<Guid("148BD527-A2AB-11CE-B11F-00AA00530503"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)>
Friend Interface IComStore
    ''' <summary>
    ''' PreserveSig hands back the native return unchanged; for the Integer methods this is an
    ''' HRESULT, where a negative value means failure.
    ''' </summary>
    <PreserveSig()>
    Function OpenByName(<MarshalAs(UnmanagedType.LPWStr)> ByVal name As String) As Integer
    <PreserveSig()>
    Function GetObject(ByRef handle As IntPtr) As Object
    <PreserveSig()>
    Function Attach(<MarshalAs(UnmanagedType.Interface)> ByRef enumerator As IStringEnumerator) As Integer
    ''' <summary>
    ''' interfaceId is ByRef so the native side gets a pointer to the Guid. The object pointer
    ''' written to instance is a plain IntPtr whose lifetime the runtime does not track.
    ''' </summary>
    <PreserveSig()>
    Function OpenWithGuid(
            <MarshalAs(UnmanagedType.LPWStr)> ByVal name As String,
            ByRef interfaceId As Guid,
            ByRef instance As IntPtr) As Integer
    <PreserveSig()>
    Function Remove(<MarshalAs(UnmanagedType.LPWStr)> ByVal name As String) As Integer
    <PreserveSig()>
    Function Create(
            <MarshalAs(UnmanagedType.LPWStr)> ByVal name As String,
            ByRef classId As Guid,
            ByRef interfaceId As Guid,
            ByRef instance As IntPtr) As Integer
    <PreserveSig()>
    Function Bind(
            <MarshalAs(UnmanagedType.LPWStr)> ByVal name As String,
            <MarshalAs(UnmanagedType.Interface)> ByVal container As IComContainer) As Integer
    <PreserveSig()>
    Function Query(
            <MarshalAs(UnmanagedType.LPWStr)> ByVal name As String,
            ByRef interfaceId As Guid) As Integer
End Interface

''' <summary>
''' Values start at 1, so a zero-initialised PageState matches no named member. The UShort base
''' gives it a 2-byte native size.
''' </summary>
Friend Enum PageState As UShort
    Idle = 1
    Running = 2
    Paused = 3
    Stopped = 4
    Failed = 5
End Enum

''' <summary>
''' Same slot-order rule as IComStore. Pairs such as Select and SelectRef each take their own slot,
''' even though they differ only in ByVal versus ByRef.
''' </summary>
<InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("148BD524-A2AB-11CE-B11F-00AA00530503")>
Friend Interface IComContainer
    <PreserveSig()>
    Function ReadEntry(ByRef index As UShort, <MarshalAs(UnmanagedType.Interface)> ByRef item As IItemAccessor) As Integer
    <PreserveSig()>
    Function [Select](ByVal index As UShort) As Integer
    <PreserveSig()>
    Function SelectRef(ByRef index As UShort) As Integer
    <PreserveSig()>
    Function WriteEntry(ByVal index As UShort, <MarshalAs(UnmanagedType.Interface)> ByRef item As IItemAccessor) As Integer
    <PreserveSig()>
    Function ReadHandle(ByVal index As UShort, ByRef handle As IntPtr) As Integer
    ''' <summary>
    ''' UnmanagedType.Struct with ByRef passes each SystemTime by pointer, and count and handle are
    ''' written back.
    ''' </summary>
    <PreserveSig()>
    Function CompareItems(
            <MarshalAs(UnmanagedType.Struct)> ByRef first As SystemTime,
            <MarshalAs(UnmanagedType.Struct)> ByRef second As SystemTime,
            ByRef count As UShort,
            ByRef handle As IntPtr) As Integer
    <PreserveSig()>
    Function Register(<MarshalAs(UnmanagedType.Struct)> ByRef item As SystemTime) As Integer
    <PreserveSig()>
    Function Swap(ByVal first As UShort, ByVal second As UShort) As Integer
    <PreserveSig()>
    Function SwapRef(ByRef first As UShort, ByRef second As UShort) As Integer
    <PreserveSig()>
    Function Reset() As Integer
    <PreserveSig()>
    Function Flush() As Integer
    <PreserveSig()>
    Function Seek(ByVal handle As IntPtr, ByVal flags As Integer) As Integer
    <PreserveSig()>
    Function Unregister(<MarshalAs(UnmanagedType.Struct)> ByRef item As SystemTime) As Integer
    ''' <summary>
    ''' MarshalAs Error marshals the Integer as an HRESULT-typed value.
    ''' </summary>
    <PreserveSig()>
    Function GetError(<MarshalAs(UnmanagedType.Error)> ByRef code As Integer) As Integer
    <PreserveSig()>
    Function SetError(ByRef code As Integer) As Integer
    <PreserveSig()>
    Function Lookup(<MarshalAs(UnmanagedType.LPWStr)> ByVal name As String) As Integer
    <PreserveSig()>
    Function GetHandle(ByRef handle As IntPtr) As Integer
    <PreserveSig()>
    Function Delete(<MarshalAs(UnmanagedType.LPWStr)> ByVal name As String) As Integer
    <PreserveSig()>
    Function ReleaseHandle(ByRef handle As IntPtr) As Integer
    ''' <summary>
    ''' The byte array is marshalled as a bare pointer to single bytes. The native side gets no
    ''' array length, so count is the only size it sees.
    ''' </summary>
    <PreserveSig()>
    Function Write(
            ByVal count As UShort,
            <MarshalAs(UnmanagedType.LPArray, ArraySubType:=UnmanagedType.U1)> ByVal data As Byte()) As Integer
    <PreserveSig()>
    Function ReadHandleRef(ByRef count As UShort, ByRef handle As IntPtr) As Integer
    <PreserveSig()>
    Function Unselect(ByVal value As UShort) As Integer
    <PreserveSig()>
    Function UnselectRef(ByRef value As UShort) As Integer
    <PreserveSig()>
    Function Hide(ByVal value As UShort) As Integer
    <PreserveSig()>
    Function HideRef(ByRef value As UShort) As Integer
    <PreserveSig()>
    Function Accept(ByVal flags As OptionFlags) As Integer
    <PreserveSig()>
    Function AcceptRef(ByRef flags As OptionFlags) As Integer
    <PreserveSig()>
    Function Rename(
            <MarshalAs(UnmanagedType.LPWStr)> ByVal oldName As String,
            <MarshalAs(UnmanagedType.LPWStr)> ByVal newName As String) As Integer
    <PreserveSig()>
    Function CloseHandle(ByRef handle As IntPtr) As Integer
    <PreserveSig()>
    Function Close(<MarshalAs(UnmanagedType.LPWStr)> ByVal name As String) As Integer
    <PreserveSig()>
    Function Open(ByRef handle As IntPtr) As Integer
    <PreserveSig()>
    Function OpenByPath(<MarshalAs(UnmanagedType.LPWStr)> ByVal path As String) As Integer
    <PreserveSig()>
    Function Commit(ByRef handle As IntPtr) As Integer
    <PreserveSig()>
    Function CommitPath(<MarshalAs(UnmanagedType.LPWStr)> ByVal path As String) As Integer
    <PreserveSig()>
    Function Dispose(ByRef handle As IntPtr) As Integer
    <PreserveSig()>
    Function SetMode(ByVal value As Integer) As Integer
    <PreserveSig()>
    Function GetMode(ByRef value As Integer) As Integer
    <PreserveSig()>
    Function ClearMode(ByVal value As Integer) As Integer
    <PreserveSig()>
    Function GetFlags(ByRef value As Integer) As Integer
    <PreserveSig()>
    Function SetFlags(ByVal value As Integer) As Integer
    <PreserveSig()>
    Function GetState(ByRef value As Integer) As Integer
End Interface

''' <summary>
''' Sequential layout keeps declaration order with default packing, so field types and order define
''' the native memory layout.
''' </summary>
<StructLayout(LayoutKind.Sequential)>
Friend Structure Marker

    Public Id As UShort
End Structure
<StructLayout(LayoutKind.Sequential)>
Friend Structure ControlStyle
    ''' <summary>
    ''' A 4-byte UInteger plus a 2-byte UShort enum gives 6 bytes, padded to 8 for 4-byte alignment.
    ''' </summary>
    Public Value As UInteger
    Public Style As ControlFlags
End Structure
<StructLayout(LayoutKind.Sequential)>
Friend Structure LayoutInfo
    ''' <summary>
    ''' Ten UShort fields take 20 bytes, which is a multiple of 4, so Ticks starts at offset 20 with
    ''' no padding.
    ''' </summary>
    Public Kind As UShort
    Public Style As UShort
    Public Depth As UShort
    Public Order As UShort
    Public Level As UShort
    Public Rank As UShort
    Public Group As UShort
    Public Slot As UShort
    Public Index As UShort
    Public Span As UShort
    Public Ticks As UInteger
    Public Length As UInteger
    ''' <summary>
    ''' BindFlags has no As clause, so this field is a 4-byte Integer.
    ''' </summary>
    Public Mode As BindFlags
    Public Extent As [Step]
    Public Owner As DataUnion
    Public Head As UShort
    Public Tail As UShort
End Structure

''' <summary>
''' Consecutive codes from &amp;H41300 up to &amp;H41308, stored as Integer.
''' </summary>
Friend Enum StatusCode
    Ok = &H41300
    Pending = &H41301
    Busy = &H41302
    Retry = &H41303
    Timeout = &H41304
    Cancelled = &H41305
    Denied = &H41306
    NotFound = &H41307
    Corrupt = &H41308
End Enum
''' <summary>
''' Each member is its own bit, so members combine with Or. For example, Visible Or Enabled gives 3,
''' and all seven together give 127.
''' </summary>
<Flags()>
Friend Enum Options As UShort
    Visible = 1
    Enabled = 2
    Bordered = 4
    Focusable = 8
    Selectable = 16
    Sizable = 32
    Dockable = 64
End Enum
''' <summary>
''' With no As clause the underlying type is Integer. Bind Or Lock gives 5.
''' </summary>
<Flags()>
Friend Enum BindFlags
    Bind = 1
    Unbind = 2
    Lock = 4
End Enum
''' <summary>
''' Twelve single bits from 1 up to 2048 (bit 11). All set together give 4095, which fits in the
''' UShort base.
''' </summary>
<Flags()>
Friend Enum ControlFlags As UShort
    Read = 1
    Write = 2
    Execute = 4
    Append = 8
    Create = 16
    Truncate = 32
    Hidden = 64
    Indexed = 128
    Archive = 256
    Temporary = 512
    Sparse = 1024
    Compressed = 2048
End Enum
