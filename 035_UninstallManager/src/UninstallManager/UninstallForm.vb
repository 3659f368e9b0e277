' Lists installed programs from two registry sources and lets the user rename entries, change
' uninstall commands, delete the registry keys, or run an uninstall command. The Uninstall keys of
' both hives fill LV1, and the Installer Products keys fill LV2. Each list item stores its source
' key's full path in a sub-item, and Edit and Delete read it from there. TC's selected index
' decides which list Edit and Delete act on. Icons are shared through LML, keyed by icon path.
Imports Microsoft.Win32

Namespace UninstallManager
Partial Friend NotInheritable Class UninstallForm
	Implements IMenuVisitor
	
	#Region "Varibles"
	''' <summary>
	''' A subkey under the Uninstall paths is listed only when both of these values are present and
	''' non-empty.
	''' </summary>
	Private Const RegUninstallStringKeyName = "UninstallString"
	Private Const RegDisplayNameKeyName = "DisplayName"

	''' <summary>
	''' Paths 1 and 2 feed LV1, and paths 3 and 4 feed LV2; each is a full path including the hive
	''' name, as RegistryHelper.OpenKeyWithAccess receives it.
	''' </summary>
	Dim RegDataPath1 As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"
	Dim RegDataPath2 As String = "HKEY_CURRENT_USER\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"
	Dim RegDataPath3 As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Classes\Installer\Products"
	Dim RegDataPath4 As String = "HKEY_CURRENT_USER\Software\Microsoft\Installer\Products"
	#End Region
	
	#Region "New"
	Public Sub New()
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent()
		
		Me.Icon = ShellHelper.GetFileIcon(AppResources.AppIcon)
		LV1.InitializeStyle()
		FormRegistry.RegisterVisitor(Me)
		FormRegistry.FormProcessing(Me)
		
		' Items whose icon value is missing keep the image key "Default", so they show the form's
		' own icon.
		LML.Images.Add("Default", Me.Icon)
		
	End Sub
	#End Region
	
	#Region "OnLoad"
	''' <summary>
	''' Both lists are filled before the base class raises Load.
	''' </summary>
	Protected Overrides Sub OnLoad(ByVal e As EventArgs)
		LoadUninstallListView()
		
		LoadUninstallListView2()
		
		MyBase.OnLoad(e)
	End Sub
	''' <summary>
	''' Clears and refills LV1 with the HKLM entries first, then HKCU; a hive whose key returns
	''' Nothing is skipped.
	''' </summary>
	Private Sub LoadUninstallListView()
		LV1.Items.Clear()
		LV1.BeginUpdate()
		
		Dim HKLM, HKCU As RegistryKey
		
		HKLM = RegistryHelper.OpenKeyWithAccess(RegDataPath1, False)
		If HKLM IsNot Nothing Then
			LoadProgramsFromPath(HKLM)
		End If
		
		HKCU = RegistryHelper.OpenKeyWithAccess(RegDataPath2, False)
		If HKCU IsNot Nothing Then
			LoadProgramsFromPath(HKCU)
		End If
		LV1.EndUpdate()
	End Sub
	Private Sub LoadProgramsFromPath(ByVal RegPath As RegistryKey)
		For Each keyName As String In RegPath.GetSubKeyNames()
			Dim subkey As RegistryKey = RegPath.OpenSubKey(keyName)
			' GetValue falls back to "", so a missing value counts as empty; for example, a subkey
			' with a DisplayName but no UninstallString is not listed.
			If CStr(subkey.GetValue(RegDisplayNameKeyName, "")).Length > 0 AndAlso CStr(subkey.GetValue(RegUninstallStringKeyName, "")).Length > 0 Then
				
				Dim lvi As ListViewItem = LV1.Items.Add(subkey.GetValue(RegDisplayNameKeyName, ""))
				lvi.SubItems.Add(subkey.GetValue(RegUninstallStringKeyName, ""))
				' Column 2 holds the subkey's full path. Edit and Delete read it back from this index,
				' so the column order must not change.
				lvi.SubItems.Add(RegPath.Name & "\" & keyName)
				
				' The DisplayIcon value serves both as the file to extract the icon from and as
				' the image key, so entries sharing an icon path share a key.
				Dim IKey As String = CStr(subkey.GetValue("DisplayIcon", "Default"))
				If IKey <> "Default" Then
					Dim ico As Icon = ShellHelper.GetFileIcon(IKey, True)
					If ico IsNot Nothing Then
						LML.Images.Add(IKey, ico.ToBitmap)
					End If
				End If
				lvi.ImageKey = IKey
				
			End If
		Next
	End Sub
	Private Sub LoadUninstallListView2()
		LV2.Items.Clear()
		LV2.BeginUpdate()
		
		Dim HKLM, HKCU As RegistryKey
		
		HKLM = RegistryHelper.OpenKeyWithAccess(RegDataPath3, False)
		If HKLM IsNot Nothing Then
			LoadProgramsFromPath2(HKLM)
		End If
		
		HKCU = RegistryHelper.OpenKeyWithAccess(RegDataPath4, False)
		If HKCU IsNot Nothing Then
			LoadProgramsFromPath2(HKCU)
		End If
		LV2.EndUpdate()
	End Sub
	''' <summary>
	''' Unlike the Uninstall loader, this adds every subkey, even one with no ProductName; column 1
	''' holds the key path that Edit and Delete use.
	''' </summary>
	Private Sub LoadProgramsFromPath2(ByVal RegPath As RegistryKey)
		For Each keyName As String In RegPath.GetSubKeyNames()
			Dim subkey As RegistryKey = RegPath.OpenSubKey(keyName)
			Dim lvi As ListViewItem = LV2.Items.Add(subkey.GetValue("ProductName", ""))
			lvi.SubItems.Add(RegPath.Name & "\" & keyName)
			Dim IKey As String = CStr(subkey.GetValue("ProductIcon", "Default"))
			If IKey <> "Default" Then
				Dim ico As Icon = ShellHelper.GetFileIcon(IKey, True)
				If ico IsNot Nothing Then
					LML.Images.Add(IKey, ico.ToBitmap)
				End If
			End If
			lvi.ImageKey = IKey
		Next
	End Sub
	#End Region
	
	#Region "Edit"
	''' <summary>
	''' Writes the text boxes to the registry first, then mirrors them into the selected item; on a
	''' nonzero TC index only ProductName is written, since those items have no command column.
	''' </summary>
	Private Sub ButEditClick(ByVal sender As Object, ByVal e As EventArgs) Handles ButOK.Click
		If TC.SelectedIndex = 0 Then
			If LV1.SelectedItems.Count > 0 Then
				Dim lvi As ListViewItem = LV1.SelectedItems(0)
				Dim Index As Integer = lvi.Index
				RegistryHelper.OpenKeyWithAccess(lvi.SubItems.Item(2).Text, True).SetValue("DisplayName", TBname.Text)
				RegistryHelper.OpenKeyWithAccess(lvi.SubItems.Item(2).Text, True).SetValue("UninstallString", TBcmd.Text)
				
				lvi.Text = TBname.Text
				lvi.SubItems.Item(1).Text = TBcmd.Text
			End If
		Else
			If LV2.SelectedItems.Count > 0 Then
				Dim lvi As ListViewItem = LV2.SelectedItems(0)
				Dim Index As Integer = lvi.Index
				RegistryHelper.OpenKeyWithAccess(lvi.SubItems.Item(1).Text, True).SetValue("ProductName", TBname.Text)
				
				lvi.Text = TBname.Text
			End If
		End If
	End Sub
	#End Region
	
	#Region "Run"
	''' <summary>
	''' Runs the command in column 1 of the single selected LV1 item; a PID of 0 means no process to
	''' watch, and an ArgumentException from GetProcessById means that PID is no longer running.
	''' </summary>
	Private Sub ButRunClick(ByVal sender As Object, ByVal e As EventArgs) Handles ButUninstall.Click
		If LV1.SelectedItems.Count = 1 Then
			Dim PID As Integer
			
			Try
				PID = ProcessLauncher.Command(LV1.SelectedItems(0).SubItems(1).Text, Anchor.Bottom, Phase.Pause)
			Catch ex As Exception
				MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End Try
			
			If PID = 0 Then Exit Sub
			Dim Pro As Process
			
			Try
				Pro = Process.GetProcessById(PID)
			Catch ex As ArgumentException
				Exit Sub
			End Try
			
			' The synchronizing object raises Exited on the form's thread, so Pro_Exited can
			' update LV1 directly; Exited fires only with EnableRaisingEvents set.
			Pro.SynchronizingObject = Me
			Pro.EnableRaisingEvents = True
			AddHandler Pro.Exited, AddressOf Pro_Exited
		End If
	End Sub
	''' <summary>
	''' Only LV1 is reloaded, because only Uninstall entries can be run.
	''' </summary>
	Private Sub Pro_Exited(sender As Object, e As EventArgs)
		LoadUninstallListView()
	End Sub
	#End Region
	
	#Region "Delete"
	''' <summary>
	''' Deletes the registry key behind each selected item, then removes the item, reading the path
	''' from column 2 for LV1 and column 1 for LV2.
	''' </summary>
	Private Sub ButDelClick(ByVal sender As Object, ByVal e As EventArgs) Handles ButDel.Click
		If TC.SelectedIndex = 0 Then
			For Each lvi As ListViewItem In LV1.SelectedItems
				RegistryHelper.DeleteKey(lvi.SubItems.Item(2).Text)
				lvi.Remove()
				
			Next
		Else
			For Each lvi As ListViewItem In LV2.SelectedItems
				RegistryHelper.DeleteKey(lvi.SubItems.Item(1).Text)
				lvi.Remove()
				
			Next
		End If
	End Sub
	#End Region
	
	#Region "RF"
	Private Sub But1Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButRefresh.Click
		LoadUninstallListView()
		LoadUninstallListView2()
		
	End Sub
	#End Region
	
	#Region "LV1"
	''' <summary>
	''' Loads the first selected item into the edit boxes so ButEditClick saves changes back to that
	''' same item.
	''' </summary>
	Private Sub LV1SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LV1.SelectedIndexChanged
		If LV1.SelectedItems.Count > 0 Then
			TBname.Text = LV1.SelectedItems(0).Text
			TBcmd.Text = LV1.SelectedItems(0).SubItems.Item(1).Text
		Else
			TBname.Clear()
			TBcmd.Clear()
		End If
	End Sub
	#End Region
	
	#Region "TC"
	''' <summary>
	''' At index 0 the command box and uninstall button are enabled; any other index disables them,
	''' because LV2 items carry no command.
	''' </summary>
	Private Sub TCSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TC.SelectedIndexChanged
		If TC.SelectedIndex = 0 Then
			TBcmd.Enabled = True
			ButUninstall.Enabled = True
		Else
			TBcmd.Enabled = False
			ButUninstall.Enabled = False
		End If
	End Sub
	#End Region
	
	#Region "LV2"
	Private Sub LV2SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LV2.SelectedIndexChanged
		If LV2.SelectedItems.Count > 0 Then
			TBname.Text = LV2.SelectedItems(0).Text
		Else
			TBname.Clear()
		End If
	End Sub
	#End Region
	
	#Region "Set Language"
	''' <summary>
	''' Sets localized text on the three buttons and on the first column of each list.
	''' </summary>
	Private Sub ApplyLanguage(ByVal context As ConfigNode) Implements IMenuVisitor.Visit
		MineLor.CommonTextProvider.SetText(ButOK, MineLor.CommonText.Save)
		
		MineLor.CommonTextProvider.SetText(ButRefresh, MineLor.CommonText.Refresh)
		MineLor.CommonTextProvider.SetText(ButDel, MineLor.CommonText.Delete)
		
		MineLor.CommonTextProvider.SetText(LV1.Columns(0), MineLor.CommonText.ProgramName)
		MineLor.CommonTextProvider.SetText(LV2.Columns(0), MineLor.CommonText.ProgramName)
	End Sub
	
	Private Sub SaveLanguage(ByVal context As ConfigNode) Implements IMenuVisitor.Leave
	End Sub
	
	Private Function GetLanguageKey() As String Implements IMenuVisitor.GetName
		Return Nothing
	End Function
	#End Region
End Class
End Namespace
