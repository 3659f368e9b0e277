' Provides a settings window that turns the extension's Explorer pieces on and off: its COM
' classes, the context menu server and link handler, three icon overlays, and the checksum column
' handler. It also stores menu options, the assembly filter and the checksum size and method. Each
' control mirrors a registry value or registration state that reload reads back. Change handlers
' write only when the loading flag is False. So every programmatic fill is wrapped in loading =
' True … False, and the form can refresh its controls without writing back what it just read.
#Region "Imports"
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports ComponentFactory.Krypton.Toolkit
#End Region

Partial Friend NotInheritable Class MainForm
    Implements IMenuVisitor

    ''' <summary>
    ''' Guard flag set during programmatic fills; every CheckedChanged, ValueChanged and
    ''' SelectedIndexChanged handler tests it before touching the registry.
    ''' </summary>
    Private loading As Boolean
    ''' <summary>
    ''' Holds the three checkbox bindings made in the constructor; LoadControls later fills those
    ''' boxes from the context menu handler key.
    ''' </summary>
    Private ci As RegistrySettings
    ''' <summary>
    ''' The five CLSIDs of the extension's COM classes; HasCLSIDS requires all of them, and
    ''' unregistering deletes each one's key.
    ''' </summary>
    Private Shared ReadOnly guids() As String = {"{26121986-0000-0000-0000-000000000001}", _
                                           "{26121986-0000-0000-0000-000000000021}", _
                                           "{26121986-0000-0000-0000-000000000013}", _
                                           "{26121986-0000-0000-0000-000000000012}", _
                                           "{26121986-0000-0000-0000-000000000011}"}

#Region "Form Load"
    Public Sub New()
        InitializeComponent()

        ' The handler for these three boxes only marks the menu cache and never writes their
        ' values itself.
        ci = New RegistrySettings(HandlerKeys.ContextMenuHandlerKey)
        With ci
            .BindCheckBox(CBOwnerDraw, "OwnerDraw", True, True)
            .BindCheckBox(CBShowDesc, "ShowDescription", True, True)
            .BindCheckBox(CBShowIcon, "ShowIcon", True, True)
        End With
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        StatusBar.ApplyTexts()
        MenuCommands.Arrange()
        FormRegistry.RegisterVisitor(Me)
        ' LoadSettings runs before MyBase.OnLoad, so the controls already hold stored values when
        ' the Load event is raised.
        FormRegistry.FormProcessing(Me)
        LoadSettings()
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' loading is True while controls are filled from stored settings, so the change handlers skip
    ''' their writes and do not mark the cache.
    ''' </summary>
    Private Sub LoadSettings()
        loading = True
        ci.LoadControls()
        ' A missing ShowOnRoot value reads as False, leaving the box unchecked.
        CBCMCustomOnRoot.Checked = RegistryHelper.GetSubKeyValue(HandlerKeys.ContextMenuHandlerKey, "CustomMenu", "ShowOnRoot", False)
        ' With no AdvancedCustomization value, the simple editor's radio button is selected.
        If RegistryHelper.GetValue(Of Boolean)(HandlerKeys.ContextMenuHandlerKey, "AdvancedCustomization", False) Then
            RBCMAdvanced.Checked = True
        Else
            RBCMSimple.Checked = True
        End If
        ' reload sets loading back to False when it ends, so the two editor reloads below run with
        ' loading already False.
        reload()
        simpleMenuEditor.ReloadMenu()
        advancedMenuEditor.ReloadMenu()
        loading = False
    End Sub
#End Region

#Region "Reload"
    Private Sub MenuOptionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBShowIcon.CheckedChanged, CBShowDesc.CheckedChanged, CBOwnerDraw.CheckedChanged
        ' Marks the cache so the menu is rebuilt, even though the setting lives elsewhere.
        If loading = False Then ContextMenuExtension.MarkCacheForUpdate()
    End Sub

    Private Sub CustomOnRoot(ByVal sender As Object, ByVal e As EventArgs) Handles CBCMCustomOnRoot.CheckedChanged
        If loading = False Then
            RegistryHelper.SetSubKeyValue(HandlerKeys.ContextMenuHandlerKey, "CustomMenu", "ShowOnRoot", CBCMCustomOnRoot.Checked)
            ContextMenuExtension.MarkCacheForUpdate()
        End If
    End Sub

    Private Sub ShowLinkMenu(ByVal sender As Object, ByVal e As EventArgs) Handles RBCMAdvanced.CheckedChanged, RBCMSimple.CheckedChanged
        ' Switching radio buttons raises CheckedChanged on both, and one of them has Checked
        ' False. Testing Checked makes the write happen once, from the newly selected button.
        If loading = False AndAlso CType(sender, KryptonRadioButton).Checked Then
            ' Stores RBCMAdvanced.Checked, so selecting Simple writes False, the same value a
            ' missing entry yields.
            HandlerKeys.ContextMenuHandlerKey.SetValue("AdvancedCustomization", RBCMAdvanced.Checked)
            ContextMenuExtension.MarkCacheForUpdate()
        End If
    End Sub

    Private Sub reload()
        loading = True
        ' Checked only when all five CLSID keys exist; one missing key leaves the box clear.
        CBse.Checked = HasCLSIDS
        CBCM.Checked = ContextMenuExtension.IsServerRegistered()
        CBCmLnk.Checked = ContextMenuExtension.IsLinkRegistered()
        CBIOJt.Checked = JunctionOverlay.IsRegistered()
        CBIOHl.Checked = HardLinkOverlay.IsRegistered()
        CBIOAsm.Checked = AssemblyOverlay.IsRegistered()
        CBIOAsmFilter.Checked = AssemblyOverlay.IsFilterEnabled()
        TBIOAsmFilter.Text = AssemblyOverlay.GetFilter()
        CBCH.Checked = ColumnHandler.IsColumnHandlerRegistered()
        ' -1 is taken as "no size stored", and 10 is written as the default. This write is a
        ' direct call, so the loading flag does not stop it.
        If ColumnHandler.GetMaxFileSize() = -1 Then
            ColumnHandler.SetMaxFileSize(10)
        End If
        ' Setting Value outside Minimum..Maximum throws, so the stored size is clamped first;
        ' a stored 5000 shows as 1000, and the clamped value is not written back because loading is
        ' still True.
        NUDCSsize.Value = Math.Min(NUDCSsize.Maximum, Math.Max(NUDCSsize.Minimum, New Decimal(ColumnHandler.GetMaxFileSize())))
        ' The combo's item order must match the stored method numbers, because the index is used
        ' as the value in both directions.
        CbBCs.SelectedIndex = ColumnHandler.GetChecksumMethod()
        loading = False
    End Sub

    Private Shared ReadOnly Property HasCLSIDS() As Boolean
        Get
            For Each guid As String In guids
                ' OpenSubKey gives Nothing for a missing key, so the first absent CLSID ends the
                ' loop with False. Using closes each key that was opened.
                Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID\" & guid)
                    If key Is Nothing Then _
                        Return False 'Kiểm tra sự tồn tại của key
                End Using
            Next
            Return True
        End Get
    End Property
#End Region
#Region "TẠB CONTEXT MENU"
    Private Sub ChangeShellExt(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBse.CheckedChanged
        If loading = False Then _
            RegisterClsids(CBse.Checked)
        ' reload runs even while loading is set, so the box and the other controls show the
        ' registry state read back after the register call.
        reload()
    End Sub

    ''' <summary>
    ''' Registers the extension's five COM classes (this assembly) for Explorer, or unregisters
    ''' them and deletes what is left of their CLSID keys.
    ''' </summary>
    Private Sub RegisterClsids(ByVal register As Boolean)
        ' RegistrationServices acts on the COM-visible types of the assembly that holds
        ' ContextMenuExtension.
        Dim reg As New RegistrationServices
        Dim asm As Reflection.Assembly = GetType(ContextMenuExtension).Assembly
        Try
            If register Then
                ' SetCodeBase records the file's path, so COM loads it from where it is.
                reg.RegisterAssembly(asm, AssemblyRegistrationFlags.SetCodeBase)
            Else
                reg.UnregisterAssembly(asm)
                For Each guid As String In guids
                    ' The False argument makes a key that is already gone no error, so
                    ' unregistering twice still succeeds.
                    Registry.ClassesRoot.DeleteSubKeyTree("CLSID\" & guid, False)
                Next
            End If
        Catch ex As Exception
            ' The error is only shown. ChangeShellExt then calls reload, so after a failed
            ' register the box falls back to the state actually in the registry.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CheckAdmin(ByVal sender As Object, ByVal e As EventArgs) Handles CBCM.CheckedChanged
        If loading = False Then
            Try
                ' A failure is reported with the form's title as the caption.
                ContextMenuExtension.SetServerRegistration(CBCM.Checked)
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text)
            End Try
        End If
    End Sub

    Private Sub CMLnk(ByVal sender As Object, ByVal e As EventArgs) Handles CBCmLnk.CheckedChanged
        If loading = False Then ContextMenuExtension.SetLinkRegistration(CBCmLnk.Checked)
    End Sub
#End Region
#Region "Checksum"
    Private Sub ChangeSize(ByVal sender As Object, ByVal e As EventArgs) Handles NUDCSsize.ValueChanged
        ' CInt turns the Decimal into the whole number of the stored size.
        If loading = False Then ColumnHandler.SetMaxFileSize(CInt(NUDCSsize.Value))
    End Sub

    Private Sub CbBCs_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbBCs.SelectedIndexChanged
        ' The index is stored directly; see the note on the combo's item order in reload.
        If loading = False Then ColumnHandler.SetChecksumMethod(CbBCs.SelectedIndex)
    End Sub
#End Region
#Region " ix : IO & Speed"
    Private Sub IOJt(ByVal sender As Object, ByVal e As EventArgs) Handles CBIOJt.CheckedChanged
        If loading = False Then
            Try
                ' Errors while changing overlay registration are shown in a message box rather
                ' than raised.
                JunctionOverlay.SetRegistered(CBIOJt.Checked)
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text)
            End Try
        End If
    End Sub

    Private Sub cIOH(ByVal sender As Object, ByVal e As EventArgs) Handles CBIOHl.CheckedChanged
        If loading = False Then
            Try
                HardLinkOverlay.SetRegistered(CBIOHl.Checked)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub cIOAsm(ByVal sender As Object, ByVal e As EventArgs) Handles CBIOAsm.CheckedChanged
        If loading = False Then
            Try
                AssemblyOverlay.SetRegistered(CBIOAsm.Checked)
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text)
            End Try
        End If
    End Sub

    Private Sub cAsmFilter(ByVal sender As Object, ByVal e As EventArgs) Handles CBIOAsmFilter.CheckedChanged
        ' Only the enabled flag is written here; the filter text is saved separately, by the
        ' button.
        If loading = False Then AssemblyOverlay.SetEnableFilter(CBIOAsmFilter.Checked)
    End Sub

    ''' <summary>
    ''' A click is not guarded by loading, so the filter is written on every press, even when it is
    ''' empty.
    ''' </summary>
    Private Sub SetFilerAsm(ByVal sender As Object, ByVal e As EventArgs) Handles ButIOAsmFilter.Click
        Dim TBT As String = TBIOAsmFilter.Text
        ' Leading and trailing pipes are removed before CollapseRepeats, so "|a|b|" is reduced to
        ' "a|b" first.
        TBT = App.Text.TextUtils.CollapseRepeats(TBT.Trim("|"c), "|"c)
        ' Writes the cleaned text back, so the box shows exactly what is stored.
        TBIOAsmFilter.Text = TBT
        AssemblyOverlay.SetFilter(TBT)
    End Sub

    Private Sub RtExplr(ByVal sender As Object, ByVal e As EventArgs) Handles ButRtExplr.Click
        ' Gives Explorer a way to reload its extensions after registration changes.
        ShellHelper.RestartExplorer()
    End Sub

    Private Sub ChecksumContentMenu(ByVal sender As Object, ByVal e As EventArgs) Handles CBCH.CheckedChanged
        If loading = False Then
            Try
                ' Registers or unregisters the column handler; failures are reported in a message
                ' box.
                ColumnHandler.SetColumnHandlerRegistered(CBCH.Checked)
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text)
            End Try
        End If
    End Sub
#End Region

#Region "IExplorerSelector"
    Private Sub SelectionChanged(ByVal node As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub SelectionChanging(ByVal node As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function GetSelectorName() As String Implements IMenuVisitor.GetName
        ' Returns a fixed name that identifies this form as a menu visitor.
        Return "ShellExtension.MainForm"
    End Function
#End Region
End Class
