' Adds ArrangeGroup and ArrangeGroupIndex properties to any control and keeps them in one
' dictionary keyed by control. Giving a control a nonzero group hooks its SizeChanged, and when
' such a control resizes, the controls of its group whose index is at least its own are sorted by
' index and each is placed from the one before it. With Horizontal set, equal indexes share a top
' edge and the next index goes below, margins included; otherwise equal indexes share a left edge
' and the next index goes to the right. BeginInit and EndInit switch arranging off while the
' designer restores the layout.
Imports System.ComponentModel

Namespace App.Controls
''' <summary>
''' Component giúp bạn thực hiện việc sắp xếp các Control bên trong 
''' một Container. Có thể sắp xếp theo hàng ngang hoặc hàng dọc.
''' </summary>
<ProvideProperty("ArrangeGroup", GetType(Control))> _
<ProvideProperty("ArrangeGroupIndex", GetType(Control))> _
Public Class GroupArranger
	Inherits Component
	Implements IExtenderProvider, ISupportInitialize

	''' <summary>
	''' Group 0 means the control takes no part in arranging.
	''' </summary>
	Private Structure ArrangeInfo
		Public Group As Integer
		Public Index As Integer
		
		Public Sub New(ByVal Group As Integer, ByVal Index As Integer)
			Me.Group = Group
			Me.Index = Index
		End Sub
	End Structure

	''' <summary>
	''' An entry can hold group 0 when only its index was set; such entries have no SizeChanged
	''' handler.
	''' </summary>
	Private ControlProperties As New Dictionary(Of Control, ArrangeInfo)
	''' <summary>
	''' Highest group number in use, 0 when none; read through Groups.
	''' </summary>
	Private CountGroups As Integer
	
	Public Function CanExtend(ByVal Object_ As Object) As Boolean _
		Implements System.ComponentModel.IExtenderProvider.CanExtend
		
		Return TypeOf Object_ Is Control
	End Function
	
	<DefaultValue(0)> _
	Public Function GetArrangeGroup(ByVal Control_ As Control) As Integer
		If Me.ControlProperties.ContainsKey(Control_) Then
			Return Me.ControlProperties(Control_).Group
		End If
		
		Return 0
	End Function
	
	Public Sub SetArrangeGroup(ByVal Control_ As Control, ByVal Group As Integer)
		' Group 0 removes the whole entry, so the stored index is lost too; a recount is needed
		' only when the removed group was the maximum.
		If Group = 0 Then
			If Me.ControlProperties.ContainsKey(Control_) Then
				Dim ClosingGroup As Integer = ControlProperties(Control_).Group
				Me.ControlProperties.Remove(Control_)
				RemoveHandler Control_.SizeChanged, AddressOf Group_SizeChanged
				
				If ClosingGroup = Me.CountGroups Then
					RecountGroups()
				End If
			End If
		Else
			If Me.ControlProperties.ContainsKey(Control_) Then
				Dim OldGroup As Integer = Me.ControlProperties(Control_).Group
				Me.ControlProperties(Control_) = New ArrangeInfo(Group, Me.ControlProperties(Control_).Index)
				' Subscribe only when the entry came from SetArrangeGroupIndex with group 0, so a
				' control already grouped is never subscribed twice.
				If OldGroup = 0 Then
					AddHandler Control_.SizeChanged, AddressOf Group_SizeChanged
				End If
				
				' A full recount is needed because the maximum can fall: a control alone in group
				' 3 moved to group 1 leaves 1.
				RecountGroups()
			Else
				Me.ControlProperties.Add(Control_, New ArrangeInfo(Group, 0))
				AddHandler Control_.SizeChanged, AddressOf Group_SizeChanged
				
				' A new entry can only raise the maximum: groups 1 and 2 in use plus a new group 5
				' give 5.
				If Me.CountGroups < Group Then
					Me.CountGroups = Group
				End If
			End If
		End If
	End Sub
	
	''' <summary>
	''' Sets CountGroups to the highest group still in use.
	''' </summary>
	Private Sub RecountGroups()
		Me.CountGroups = 0
		For Each p As ArrangeInfo In Me.ControlProperties.Values
			If p.Group > Me.CountGroups Then
				Me.CountGroups = p.Group
			End If
		Next p
	End Sub
	
	<DefaultValue(0)> _
	Public Function GetArrangeGroupIndex(ByVal Control_ As Control) As Integer
		If Me.ControlProperties.ContainsKey(Control_) Then
			Return Me.ControlProperties(Control_).Index
		End If
		
		Return 0
	End Function
	
	Public Sub SetArrangeGroupIndex(ByVal Control_ As Control, ByVal Index As Integer)
		If Me.ControlProperties.ContainsKey(Control_) Then
			Dim p As ArrangeInfo = Me.ControlProperties(Control_)
			Me.ControlProperties(Control_) = New ArrangeInfo(p.Group, Index)
		Else
			' Stored with group 0, so a later SetArrangeGroup keeps this index.
			Me.ControlProperties.Add(Control_, New ArrangeInfo(0, Index))
		End If
	End Sub
	
	Private Sub Group_SizeChanged(ByVal sender As Object, ByVal e As EventArgs)
		If Me.Initializing Then
			
			Return
		End If
		
		' Only grouped entries have this handler, so the lookup finds the sender.
		Dim p As ArrangeInfo = Me.ControlProperties(DirectCast(sender, Control))
		Dim sorted_controls() As Control = Me.GetControlsInGroup(p)
		
		' Each control is placed from its predecessor, so one move cascades down the chain.
		' Horizontal example: A ends at Bottom 50 with bottom margin 3, B has top margin 3 and a
		' higher index, so B's Top becomes 56.
		For i As Integer = 0 To sorted_controls.Length - 2
			Dim control_ As Control = sorted_controls(i)
			Dim Next_The_Same_Control As Control = sorted_controls(i + 1)
			
			If Me.ControlProperties(control_).Index = Me.ControlProperties(Next_The_Same_Control).Index Then
				If Me.Horizontal Then
					Next_The_Same_Control.Location = New Point(Next_The_Same_Control.Left, control_.Top)
				Else
					Next_The_Same_Control.Location = New Point(control_.Left, Next_The_Same_Control.Top)
				End If
			Else
				If Me.Horizontal Then
					Next_The_Same_Control.Location = New Point(Next_The_Same_Control.Location.X, _
						control_.Bottom + control_.Margin.Bottom + Next_The_Same_Control.Margin.Top)
				Else
					Next_The_Same_Control.Location = New Point(control_.Right + control_.Margin.Right + Next_The_Same_Control.Margin.Left, _
						Next_The_Same_Control.Location.Y)
				End If
			End If
		Next i
	End Sub
	
	''' <summary>
	''' Insertion sort by index; a control whose index equals one already listed goes before it.
	''' </summary>
	Private Function GetControlsInGroup(ByVal p As ArrangeInfo) As Control()
		Dim result As New List(Of Control)()
		Dim indexes As New List(Of Integer)()
		
		For Each pair As KeyValuePair(Of Control, ArrangeInfo) In Me.ControlProperties
			If pair.Value.Group = p.Group AndAlso pair.Value.Index >= p.Index Then
				Dim i As Integer = 0
				Dim count As Integer = indexes.Count
				While i < count AndAlso pair.Value.Index > indexes(i)
					i += 1
				End While
				
				result.Insert(i, pair.Key)
				indexes.Insert(i, pair.Value.Index)
			End If
		Next pair
		
		Return result.ToArray()
	End Function

	''' <summary>
	''' Lines up every group at once, as a size change of each of its controls does.
	''' </summary>
	Public Sub Arrange()
		' Lower indexes run first, so later passes start from positions already set; nothing moves
		' while Initializing is set.
		For Each pair As KeyValuePair(Of Control, ArrangeInfo) In Me.ControlProperties.Where(Function(p) p.Value.Group <> 0).OrderBy(Function(p) p.Value.Index).ToList()
			Me.Group_SizeChanged(pair.Key, EventArgs.Empty)
		Next
	End Sub

	Public Property Horizontal() As Boolean
	
	''' <summary>
	''' The highest group number, not a count: groups 1 and 4 in use give 4.
	''' </summary>
	Public ReadOnly Property Groups() As Integer
		Get
			Return CountGroups
		End Get
	End Property
	
	Public Initializing As Boolean
	
	Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		Me.Initializing = True
	End Sub
	
	Public Sub EndInit() Implements ISupportInitialize.EndInit
		Me.Initializing = False
	End Sub
End Class
End Namespace
