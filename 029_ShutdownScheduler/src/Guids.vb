Imports System.Runtime.InteropServices

''' <summary>
''' All members start at offset 0 and share the same bytes, so writing one overwrites the
''' others.
''' </summary>
<StructLayout(LayoutKind.Explicit)> _
Friend Structure DataUnion
	<FieldOffset(0)> Public Value As Marker
	<FieldOffset(0)> Public Words As WordPair
	<FieldOffset(0)> Public Block As ControlStyle
	<FieldOffset(0)> Public Triple As WordTriple
End Structure

Friend Enum OptionFlags As UInteger
	Flag1 = &H1
	Flag2 = &H2
	Flag4 = &H4
	Flag16 = &H10
	Flag32 = &H20
	Flag64 = &H40
	Flag128 = &H80
	Flag256 = &H100
	Flag512 = &H200
	Flag1024 = &H400
	Flag2048 = &H800
	Flag4096 = &H1000
	Flag8192 = &H2000
End Enum

Friend Structure WordPair
	Public Low As UShort
	Public High As UShort
End Structure

Friend Enum Level
	Level0 = 0
	Level1 = 1
	Level2 = 2
	Level3 = 3
	Level4 = 4
End Enum

Friend Enum Toggle
	Disabled = 0
	Enabled = 1
End Enum

Friend Enum [Step]
	Step0 = 0
	Step1 = 1
	Step2 = 2
	Step3 = 3
	Step4 = 4
	Step5 = 5
	Step6 = 6
	Step7 = 7
End Enum

Friend Structure WordTriple
	Public First As UShort
	Public Second As UShort
	Public Third As UShort
End Structure

''' <summary>
''' The GUID and member order must match the native interface, because COM calls by vtable slot.
''' Reordering or inserting members breaks every call.
''' </summary>
<Guid("148BD528-A2AB-11CE-B11F-00AA00530503")> _
<InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Friend Interface IStringEnumerator
	''' <summary>
	''' PreserveSig hands back the HRESULT instead of throwing. S_FALSE means fewer than count
	''' names came back, so read fetched.
	''' </summary>
	<PreserveSig()> _
	Function [Next](ByVal count As UInteger, _
	<MarshalAs(UnmanagedType.LPArray)> ByRef names() As String, _
	ByRef fetched As UInteger) As Integer

	<PreserveSig()> _
	Function Skip(ByVal count As Integer) As Integer

	<PreserveSig()> _
	Function Reset() As Integer

	<PreserveSig()> _
	Function Clone( _
	<MarshalAs(UnmanagedType.Interface)> ByRef enumerator As IStringEnumerator) As Integer
End Interface

<Guid("148BD52B-A2AB-11CE-B11F-00AA00530503")> _
<InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Friend Interface IItemAccessor
	<PreserveSig()> _
	Function [Get]( _
	<MarshalAs(UnmanagedType.Struct)> ByRef info As LayoutInfo) As Integer

	<PreserveSig()> _
	Function Put( _
	<MarshalAs(UnmanagedType.Struct)> ByRef info As LayoutInfo) As Integer

	<PreserveSig()> _
	Function GetHandle(ByRef handle As IntPtr) As Integer
End Interface
