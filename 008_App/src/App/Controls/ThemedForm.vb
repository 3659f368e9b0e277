' Krypton-based form that follows the application-wide colour palette and adds the same title-bar
' menu, hide-on-minimize and confirm-on-close handling, chrome and layout persistence as the plain
' base form. The shared constructor calls LoadSettings, which reads the registry into a shared
' KryptonManager and the shared menu flag. Each instance calls ApplyPalette at construction and
' again on every GlobalPaletteChanged, copying the global palette's colours into BackColor and
' ForeColor. ContextMenuEnabled and ChromeEnabled start True in the constructor.
Imports System.Diagnostics.CodeAnalysis
Imports ComponentFactory.Krypton.Toolkit
Imports App.ErrorReporting
Imports Shell.a
Imports Shell.a.a
Imports Shell.d.a
Namespace App.Controls
Partial Public Class ThemedForm
	Inherits KryptonForm

	''' <summary>
	''' Registry value names read by LoadSettings and by the plain base form; the private
	''' constructor keeps the class from being instantiated.
	''' </summary>
	Public NotInheritable Class SettingKeys
		Public Const Palette As String = "Palette"
		Public Const AllowFormChrome As String = "AllowFormChrome"
		Public Const ShowSpecialContextMenu As String = "ShowSpecialContextMenu"
		Private Sub New()
		End Sub
	End Class

	''' <summary>
	''' Constants values to refer to themes and schemes that a valid for this sample.
	''' </summary>
	Public Enum Palettes
		[System]
		Office2003
		Office2007Blue
		Office2007Silver
		Office2007Black
		SparkleBlue
		SparkleOrange
		SparklePurple
	End Enum

	#Region " SpecialContextMenu "
	Protected Shared _paletteManager As KryptonManager = New KryptonManager
	Private Shared ShowSpecialContextMenu As Boolean

	''' <summary>
	''' Defaults when nothing is stored: chrome allowed, Office2007Blue palette, menu shown. It can
	''' be called again to reload. WndProc checks the menu flag on every message, but an existing
	''' helper is only created or disposed when UpdateSystemMenu runs.
	''' </summary>
	Public Shared Sub LoadSettings()
		Dim key = AppDataPaths.GetSettingsKey()
		KryptonManager.AllowFormChrome = RegistryHelper.GetValue(Of Boolean)(key, SettingKeys.AllowFormChrome, True)
		_paletteManager.GlobalPaletteMode = RegistryHelper.GetValue(Of PaletteModeManager)(key, SettingKeys.Palette, PaletteModeManager.Office2007Blue)
		ShowSpecialContextMenu = RegistryHelper.GetValue(Of Boolean)(key, SettingKeys.ShowSpecialContextMenu, True)
		key = Nothing
	End Sub

	Private WithEvents _SystemMenu As SystemMenuHelper 'Special Context Menu show in TitileBar
	Shared Sub New()
		LoadSettings()
	End Sub
	#End Region

	Protected _createHandlePending As Boolean
	Protected _hideOnMinimize As Boolean
	Protected _confirmOnClose As Boolean

	''' <summary>
	''' Initialize a new instance of a <see cref="ThemedForm"></see> class.
	''' </summary>
	Public Sub New()
		InitializeComponent()
		If Not DesignMode Then
			Dim entryAssembly = Reflection.Assembly.GetEntryAssembly
			If entryAssembly IsNot Nothing Then Icon = Icon.ExtractAssociatedIcon(entryAssembly.Location)
		End If
		ContextMenuEnabled = True
		' The backing field starts False, so this runs FormChrome.Apply unless in design mode.
		ChromeEnabled = True
		ApplyPalette()
		' The handler is added after the first ApplyPalette, so a form starts with the current
		' colours and then follows later changes.
		AddHandler KryptonManager.GlobalPaletteChanged, AddressOf OnGlobalPaletteChanged
	End Sub

	Private Sub OnGlobalPaletteChanged(ByVal sender As Object, ByVal e As EventArgs)
		ApplyPalette()
	End Sub

	''' <summary>
	''' Apply the Global Palette to the form and its state.
	''' </summary>
	Protected Overridable Sub ApplyPalette()
		' Colours are read through a redirect with the FormMain back style, so BackColor matches
		' the palette's main form background in the Normal state.
		Palette = KryptonManager.CurrentGlobalPalette
		' Set the background color based on global palette
		Dim back As New PaletteBackInheritRedirect(New PaletteRedirect(Palette))
		back.Style = PaletteBackStyle.FormMain
		BackColor = back.GetBackColor1(PaletteState.Normal)

		' Set main forms text color based on global palette
		ForeColor = Palette.GetContentShortTextColor1(PaletteContentStyle.LabelNormalPanel, PaletteState.Normal)
	End Sub

	''' <summary>
	''' Creates the helper at most once and disposes it as soon as either the shared flag or
	''' ContextMenuEnabled is off.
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
		' Consumes one visibility change by creating the window handle without showing it, so the
		' form exists but stays hidden.
		If _createHandlePending Then
			_createHandlePending = False
			CreateHandle()
		Else
			MyBase.SetVisibleCore(value)
		End If
	End Sub

	''' <summary>
	''' Same handling as the plain base form: minimize can hide, close can ask a yes/no question
	''' with No as the default and is dropped unless the answer is Yes, and message &amp;HA4 with
	''' WParam 2 opens SpecialContextMenu at the LParam point instead of reaching the base.
	''' </summary>
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		Const msgSysCommand As Int32 = &H112
		Dim cmd As SystemCommand
		If m.Msg = msgSysCommand Then
			cmd = CType(CInt(m.WParam), SystemCommand)
			If cmd = SystemCommand.SC_MINIMIZE Then
				If _hideOnMinimize Then Hide() Else MyBase.WndProc(m)
			ElseIf cmd = SystemCommand.SC_CLOSE Then
				If _confirmOnClose Then
					If MessageBox.Show(ArrayMath.GetString(Global.Shell.Weekday.Thursday),
					   Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question,
					   MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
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

	Private _ChromeEnabled As Boolean
	Public Property ChromeEnabled As Boolean
		Get
			Return _ChromeEnabled
		End Get
		Set(ByVal value As Boolean)
			If _ChromeEnabled = value Then Return
			_ChromeEnabled = value
			If Not DesignMode Then FormChrome.Apply(Me)
		End Set
	End Property

	Protected Overrides Sub OnLoad(e As EventArgs)
		' Chrome is applied again here even though the ChromeEnabled setter already applied it,
		' then the saved layout is restored before Load is raised.
		If Not DesignMode Then FormChrome.Apply(Me)
		If Not DesignMode Then FormSettings.Restore(Me)
		MyBase.OnLoad(e)
	End Sub

	''' <summary>
	''' Which parts of the layout are kept across starts.
	''' </summary>
	Public ReadOnly Property FormSettings As New FormSettings

	Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
		' Saved before the base raises FormClosed.
		If Not DesignMode Then FormSettings.Save(Me)
		MyBase.OnFormClosed(e)
	End Sub
End Class
End Namespace
