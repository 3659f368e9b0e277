' Base window that adds an optional extra title-bar menu, hide-on-minimize and confirm-on-close
' handling, and saving of the layout across starts. A setting read once per process from the
' registry decides whether the menu is allowed at all. Per instance, ContextMenuEnabled creates or
' disposes a SystemMenuHelper through UpdateSystemMenu, and WndProc shows SpecialContextMenu on a
' right-click message. OnLoad applies chrome and restores the saved layout before the Load event
' is raised. OnFormClosed saves the layout before the FormClosed event is raised.
Imports System.Diagnostics.CodeAnalysis
Imports App.ErrorReporting
Imports Shell.a
Imports Shell.a.a
Imports Shell.d.a
Namespace App.Controls
Public Class BaseForm
	Inherits Form

#Region " SpecialContextMenu "
	''' <summary>
	''' Read once by the shared constructor and True when no value is stored, so a changed registry
	''' value only takes effect in a new process.
	''' </summary>
	Private Shared ReadOnly ShowSpecialContextMenu As Boolean

	''' <summary>
	''' While set, the next SetVisibleCore call only clears the flag and never reaches the base, so
	''' one visibility change is skipped.
	''' </summary>
	Protected _createHandlePending As Boolean
	''' <summary>
	''' Both flags are read by WndProc on each system command and are set by subclasses.
	''' </summary>
	Protected _hideOnMinimize As Boolean
	Protected _confirmOnClose As Boolean

	Shared Sub New()
		ShowSpecialContextMenu = RegistryHelper.GetValue(Of Boolean)(AppDataPaths.GetSettingsKey(), ThemedForm.SettingKeys.ShowSpecialContextMenu, True)
	End Sub

	Public Sub New()
		If Not DesignMode Then
			Dim entryAssembly = System.Reflection.Assembly.GetEntryAssembly
			If entryAssembly IsNot Nothing Then Icon = Icon.ExtractAssociatedIcon(entryAssembly.Location)
		End If
		' The backing field starts False, so this assignment passes the setter's equality check
		' and runs UpdateSystemMenu unless in design mode.
		ContextMenuEnabled = True
	End Sub

	Private WithEvents _SystemMenu As SystemMenuHelper 'Special Context Menu show in TitileBar
	''' <summary>
	''' Creates the helper at most once and disposes it as soon as either the process setting or
	''' ContextMenuEnabled is off, so calling it repeatedly is harmless.
	''' </summary>
	Protected Sub UpdateSystemMenu()
		If ShowSpecialContextMenu And ContextMenuEnabled Then
			If _SystemMenu Is Nothing Then
				_SystemMenu = New SystemMenuHelper(Me) With {.SpecialContextMenu = SpecialContextMenu}
			End If
		ElseIf _SystemMenu IsNot Nothing Then
			_SystemMenu.Dispose()
			_SystemMenu = Nothing
		End If
	End Sub

	Private _ContextMenuEnabled As Boolean
	Public Property ContextMenuEnabled As Boolean
		Get
			Return _ContextMenuEnabled
		End Get
		Set(ByVal value As Boolean)
			If _ContextMenuEnabled = value Then Return
			_ContextMenuEnabled = value
			If Not DesignMode Then UpdateSystemMenu()
		End Set
	End Property
	Public Overloads ReadOnly Property SpecialContextMenu As TitleBarMenu = New TitleBarMenu

	Protected Overrides Sub SetVisibleCore(value As Boolean)
		If _createHandlePending Then
			_createHandlePending = False
		Else
			MyBase.SetVisibleCore(value)
		End If
	End Sub

	''' <summary>
	''' On minimize, _hideOnMinimize hides the form instead of minimizing it. On close,
	''' _confirmOnClose asks a yes/no question with No as the default button, and the message is
	''' dropped unless the user picks Yes, so the window stays open. Message &amp;HA4 with WParam 2
	''' shows SpecialContextMenu at the point taken from LParam and is never passed to the base.
	''' </summary>
	Protected Overloads Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		Const msgSysCommand As Int32 = &H112
		Dim cmd As SystemCommand
		If m.Msg = msgSysCommand Then
			cmd = CType(CInt(m.WParam), SystemCommand)
			If cmd = SystemCommand.SC_MINIMIZE Then
				If _hideOnMinimize Then Hide() Else MyBase.WndProc(m)
			ElseIf cmd = SystemCommand.SC_CLOSE Then
				If _confirmOnClose Then
					If MessageBox.Show(ArrayMath.GetString(Global.Shell.Weekday.Thursday), Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
						MyBase.WndProc(m)
					End If
				Else
					MyBase.WndProc(m)
				End If
			Else
				MyBase.WndProc(m)
			End If
		ElseIf m.Msg = &HA4 And ShowSpecialContextMenu And ContextMenuEnabled Then
			If m.WParam.ToInt32 = 2 Then
				SpecialContextMenu.Show(PointConverter.GetCurrentPositionFromMessage(m.LParam))
			End If
		Else
			MyBase.WndProc(m)
		End If
	End Sub


#End Region

	Protected Overrides Sub OnLoad(ByVal e As EventArgs)
		' Chrome and the restored layout are in place before MyBase.OnLoad raises Load, so Load
		' handlers see the final size and position.
		If Not DesignMode Then FormChrome.Apply(Me)
		If Not DesignMode Then FormSettings.Restore(Me)
		MyBase.OnLoad(e)
	End Sub

	''' <summary>
	''' Which parts of the layout are kept across starts.
	''' </summary>
	Public ReadOnly Property FormSettings As New FormSettings

	''' <summary>
	''' The window's caption bar: PanelVisible shows its buttons (the control box).
	''' </summary>
	Public ReadOnly Property Caption As New FormCaption(Me)

	''' <summary>
	''' The program's colour theme, handed on by its host.
	''' </summary>
	Public Property Theme As ColorTheme

	''' <summary>
	''' Escape closes the window.
	''' </summary>
	Public Property CloseOnEscape As Boolean

	Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
		If CloseOnEscape AndAlso keyData = Keys.Escape Then
			' Close() does not pass through the SC_CLOSE branch in WndProc, so Escape closes
			' without the _confirmOnClose question.
			Close()
			Return True
		End If
		Return MyBase.ProcessDialogKey(keyData)
	End Function

	Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
		' Saved before the base raises FormClosed, while the form's bounds are still readable.
		If Not DesignMode Then FormSettings.Save(Me)
		MyBase.OnFormClosed(e)
	End Sub
End Class
End Namespace
