Namespace Shell
	Public Delegate Sub TripleHandler(Of T1, T2, T3)(ByVal arg1 As T1, ByVal arg2 As T2, ByVal arg3 As T3)
	Public Enum ToggleMode
		Off
		[On]
	End Enum
	Public Enum Alignment2
		Left
		Center
		Right
	End Enum
	Public Enum DockSide
		Top
		Bottom
		Fill
	End Enum
	Public Delegate Sub Notifier()
	Public Delegate Sub ArgsHandler(ByVal args As String())
	Public Delegate Sub ItemEventHandler(ByVal sender As Object, ByVal e As ItemEventArgs)
	Public Enum ViewMode
		Small
		Medium
		Large
		Details
	End Enum
	Public Delegate Sub StateHandler(ByVal state As Object)
	''' <summary>
	''' Declared from lowest to highest, so the numeric values are ordered: Low 0, Normal 1, High 2.
	''' </summary>
	Public Enum Priority
		Low
		Normal
		High
	End Enum
	Public Enum Quality
		Draft
		Standard
		High
		Best
	End Enum
	Public Enum Direction
		Forward
		Backward
		Both
	End Enum
	Public Interface IMenuVisitor
		Sub Visit(ByVal node As ConfigNode)
		Sub Leave(ByVal node As ConfigNode)
		''' <summary>
		''' The name of the form's section in the language file, as "Checksum.MainForm".
		''' </summary>
		Function GetName() As String
	End Interface
	Public Delegate Function Converter(Of TInput, TOutput)(ByVal input As TInput) As TOutput
	''' <summary>
	''' Each member is a single bit so they combine with Or. For example, Read Or Write is 3.
	''' </summary>
	<Flags()>
	Public Enum Permissions
		Read = 1
		Write = 2
		Execute = 4
		Delete = 8
		Share = 16
		Admin = 32
	End Enum
	Public Delegate Function Combiner(Of T1, T2, TResult)(ByVal arg1 As T1, ByVal arg2 As T2) As TResult
	Public Delegate Function Factory(Of T)() As T
	Public Enum Phase
		Init
		Load
		Run
		Pause
		[Resume]
		[Stop]
	End Enum
	Public Interface IAcceptor(Of T)
		Sub Accept(ByVal value As T)
	End Interface
	''' <summary>
	''' Severity rises with the value, from Trace 0 to Fatal 5.
	''' </summary>
	Public Enum LogLevel
		Trace
		Debug
		Info
		Warn
		[Error]
		Fatal
	End Enum
	''' <summary>
	''' Sunday 0 through Saturday 6 match System.DayOfWeek, so a cast between the two keeps the day.
	''' </summary>
	Public Enum Weekday
		Sunday
		Monday
		Tuesday
		Wednesday
		Thursday
		Friday
		Saturday
	End Enum
	<Flags()>
	Public Enum TextStyle
		None = 0
		Bold = 1
		Italic = 2
		Underline = 4
		''' <summary>
		''' Equals Bold Or Italic Or Underline (1 + 2 + 4).
		''' </summary>
		All = 7
	End Enum
	Public Delegate Function Transformer(Of T1, T2, T3, T4, TResult)(ByVal arg1 As T1, ByVal arg2 As T2, ByVal arg3 As T3, ByVal arg4 As T4) As TResult
	Public Enum Visibility
		Hidden
		Visible
	End Enum
	Public Enum Orientation
		Horizontal
		Vertical
	End Enum
	Public Enum Anchor
		Top
		Bottom
		Left
		Right
	End Enum
	Public Delegate Sub Consumer(Of T)(ByVal value As T)
	Public Delegate Sub QuadConsumer(Of T1, T2, T3, T4)(ByVal arg1 As T1, ByVal arg2 As T2, ByVal arg3 As T3, ByVal arg4 As T4)
	<Flags()>
	Public Enum Modifiers
		Shift = 1
		Control = 2
		''' <summary>
		''' Equals Shift Or Control (1 + 2).
		''' </summary>
		ShiftControl = 3
		Alt = 4
		Win = 8
		Menu = 16
		ShiftAlt = 5
	End Enum
	Public Interface IValueSetter
		Sub Accept(ByVal value As Object)
		ReadOnly Property Value As Object
	End Interface
	Public Delegate Function Producer(Of T1, T2, T3, TResult)(ByVal arg1 As T1, ByVal arg2 As T2, ByVal arg3 As T3) As TResult
	Public Delegate Sub PairHandler(Of T1, T2)(ByVal arg1 As T1, ByVal arg2 As T2)
	Public Enum Kind
		Text
		Image
		Separator
		Submenu
		Owner
	End Enum
	Public Enum LockState
		Unlocked
		Locked
	End Enum
	Public Delegate Sub ItemHandler(ByVal e As ItemEventArgs)
End Namespace
