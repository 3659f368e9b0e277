' Exposes a case mode chosen in a combo box and a separator choice made with three radio buttons
' plus a custom text box. Whenever any of these settings changes, it notifies subscribers through
' one event. Subscribe and Unsubscribe attach handlers to that event. The separator group is
' visible only while the fourth case mode is selected.
Partial Friend Class CaseRenamingControl
	Implements IChangeNotifier, IColumnSelector

	Public Sub New()

		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		cbbCaseMode.SelectedIndex = 0
	End Sub
	''' <summary>
	''' Casts the combo index straight to ColumnId by numeric value, so the list's item order must
	''' follow the enum's order.
	''' </summary>
	Public Property CaseMode As ColumnId
		Get
			Return CType(cbbCaseMode.SelectedIndex, ColumnId)
		End Get
		Set(value As ColumnId)
			cbbCaseMode.SelectedIndex = CInt(value)
		End Set
	End Property

	Public Property Separator As OptionKind
		Get
			If Me.RBSpace.Checked Then Return OptionKind.First
			If Me.RBAllPunctuationMarks.Checked Then Return OptionKind.Second
			If Me.RBCustom.Checked Then Return OptionKind.Third
			' With no button checked, Nothing gives the enum's default value of zero.
			Return Nothing
		End Get
		Set(value As OptionKind)
			' Any other value leaves the current radio selection unchanged.
			Select Case value
				Case OptionKind.First
					Me.RBSpace.Checked = True
				Case OptionKind.Second
					Me.RBAllPunctuationMarks.Checked = True
				Case OptionKind.Third
					Me.RBCustom.Checked = True
			End Select
		End Set
	End Property

	Public Property SeparatorText As String
		Get
			Return TBCustomSeperator.Text
		End Get
		Set(value As String)
			TBCustomSeperator.Text = value
		End Set
	End Property

	Private Sub cbbCaseMode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbbCaseMode.SelectedIndexChanged
		GSeperator.Visible = cbbCaseMode.SelectedIndex = 3
		RaiseEvent RenameActionSettingChanged(Me, EventArgs.Empty)
	End Sub

	Private Sub GSeperator_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RBSpace.CheckedChanged, RBAllPunctuationMarks.CheckedChanged, RBCustom.CheckedChanged
		' CheckedChanged fires for both the button losing the check and the one gaining it.
		' Reacting only to the checked one raises a single event per switch.
		If CType(sender, Global.ComponentFactory.Krypton.Toolkit.KryptonRadioButton).Checked Then _
		  RaiseEvent RenameActionSettingChanged(Me, EventArgs.Empty)
	End Sub
	Private Sub TBCustomSeperator_TextChanged(sender As Object, e As System.EventArgs) Handles TBCustomSeperator.TextChanged
		' Text edits matter only while the custom separator is selected.
		If Separator = OptionKind.Third Then _
			  RaiseEvent RenameActionSettingChanged(Me, EventArgs.Empty)
	End Sub
	Public Event RenameActionSettingChanged As EventHandler

	Public Sub Subscribe(handler As EventHandler) Implements IChangeNotifier.Subscribe
		AddHandler RenameActionSettingChanged, handler
	End Sub

	Public Sub Unsubscribe(handler As EventHandler) Implements IChangeNotifier.Unsubscribe
		RemoveHandler RenameActionSettingChanged, handler
	End Sub

    Private Sub IColumnSelector_BeginSetting(sender As ColumnChangeArgs) Implements IColumnSelector.BeginSetting
    End Sub
    Private Sub IColumnSelector_EndSetting(sender As ColumnChangeArgs) Implements IColumnSelector.EndSetting
    End Sub
    Private Function IColumnSelector_GetNameBoxText() As String Implements IColumnSelector.GetNameBoxText
        Return "RenameFiles.CaseControl"
    End Function

End Class
