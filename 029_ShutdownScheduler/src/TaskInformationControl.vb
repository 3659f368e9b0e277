' Edits one scheduled shutdown task as a wizard page. The form's choices are validated, then
' copied into a TaskSettings object. The constructor selects default entries and registers the
' page as a menu visitor. The wizard calls Focus when the page is shown and Save when leaving it.
' Save fills the task given to the constructor, or creates a new one. Completed-handler delegates
' are kept so the wizard can subscribe to this page.
Imports System.Runtime.CompilerServices

Friend NotInheritable Class TaskInformationControl
    Implements IWizardPage, IMenuVisitor

    ''' <summary>
    ''' Null until SaveToTask first succeeds, unless a task was passed to the constructor.
    ''' </summary>
    Private mTask As TaskSettings
    Private mErrorChecker As New ErrorNotifier
    Private mCompletedHandler As IWizardPage.PageCompletedHandler

#Region "Public Properties"
    Public ReadOnly Property Task() As TaskSettings
        Get
            Return mTask
        End Get
    End Property
#End Region 'Public Properties

#Region "Public Events"
    ''' <summary>
    ''' Synchronized locks on this instance, so concurrent add and remove calls can't lose a handler
    ''' from the combined delegate.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)> _
    Private Sub AddCompletedHandler(ByVal handler As IWizardPage.PageCompletedHandler) Implements IWizardPage.AddCompletedHandler
        mCompletedHandler = CType([Delegate].Combine(mCompletedHandler, handler), IWizardPage.PageCompletedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)> _
    Private Sub RemoveCompletedHandler(ByVal handler As IWizardPage.PageCompletedHandler) Implements IWizardPage.RemoveCompletedHandler
        ' Delegate.Remove returns Nothing once the last handler is removed, so the field can
        ' become null again.
        mCompletedHandler = CType([Delegate].Remove(mCompletedHandler, handler), IWizardPage.PageCompletedHandler)
    End Sub
#End Region ' Public Events

#Region "Public Methods"
    Public Sub New()
        InitializeComponent()
        Me.ErrorProvider.Arrange()
        ' Forcing a first entry means SaveToTask and getSdType never read a SelectedIndex of -1
        ' after construction.
        If CbBType.SelectedIndex < 0 Then CbBType.SelectedIndex = 0
        If CbBSdType.SelectedIndex < 0 Then CbBSdType.SelectedIndex = 0
        If TBSdContent.TextLength = 0 Then TBSdContent.Text = Utilities.Messages(3)
        FormRegistry.RegisterVisitor(Me)
    End Sub

    Public Sub New(ByVal task As TaskSettings)
        Me.New()
        ' The controls are not filled from this task here. A successful save overwrites its fields
        ' with the form's values.
        mTask = task
    End Sub

    Private Sub CbBtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBType.SelectedIndexChanged
        Select Case CbBType.SelectedIndex
            Case 0
                PnSd.BringToFront()
            Case 1
                MessagePanel.BringToFront()
        End Select
    End Sub

    Private Sub ButSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSound.Click
        If OpenFileDialog.ShowDialog = DialogResult.OK Then
            TBSound.Text = OpenFileDialog.FileName
        End If
    End Sub

    Private Sub CBsound_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBsound.CheckedChanged
        TBSound.Enabled = CBsound.Checked
    End Sub

    Private Sub CBSdMsg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBSdMsg.CheckedChanged
        GBSdMsg.Enabled = CBSdMsg.Checked
    End Sub

    ''' <summary>
    ''' Repeats the constructor's defaults in case a combo box lost its selection before the page is
    ''' shown again.
    ''' </summary>
    Private Sub checkCBCPw() Implements IWizardPage.Focus
        If CbBType.SelectedIndex < 0 Then CbBType.SelectedIndex = 0
        If CbBSdType.SelectedIndex < 0 Then CbBSdType.SelectedIndex = 0
    End Sub

    Public Function SaveToTask() As Boolean Implements IWizardPage.Save
        ' On a password mismatch nothing is written and mTask stays as it was.
        If CheckInput() = False Then Return False
        If mTask Is Nothing Then mTask = New TaskSettings
        With mTask
            .Mode = CType(CbBType.SelectedIndex, Toggle)
            .Message = getSdType()
            .UseNotifier = CBSdMsg.Checked
            .ShutdownTitle = TBSdTitle.Text
            .ShutdownPassword = TBSdContent.Text
            .ShutdownTime = CInt(NUDSd.Value)
            .ShutdownContent = TBpw.Text
            .RunTime = CInt(NUDMsg.Value)
            .RunTitle = TBMsgTitle.Text
            .RunPassword = TBMsgContent.Text
            .Silent = CBsound.Checked
            .SoundFile = TBSound.Text
            ' The warning appears only when Message equals Suspend exactly. With CBForce checked,
            ' Suspend is ORed with the force flags, so the test fails and no prompt is shown.
            If .Mode = Toggle.Disabled AndAlso
                .Message = ShutdownFlags.Suspend AndAlso
                Not CBSdMsg.Checked Then
                ' The fields above are already written, so answering No returns False but leaves
                ' the task modified.
                Return MessageBox.Show(Utilities.Messages(4), "!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) =
                    DialogResult.Yes
            End If
        End With
        Return True
    End Function
#End Region 'Public Method

#Region "Private Methods"
    ''' <summary>
    ''' Clears earlier errors first, so a corrected entry removes the old marker. Two empty boxes
    ''' compare equal and pass.
    ''' </summary>
    Private Function CheckInput() As Boolean
        mErrorChecker.Clear()
        If String.Compare(TBpw.Text, TBpw2.Text) = 0 Then
            Return True
        End If
        mErrorChecker.ShowError(TBpw, 3)
        Return False
    End Function

    ''' <summary>
    ''' An index outside 0 to 5 leaves the enum's default value before the force flags are added.
    ''' </summary>
    Private Function getSdType() As ShutdownFlags
        Select Case CbBSdType.SelectedIndex
            Case 0
                getSdType = ShutdownFlags.LogOff
            Case 1
                getSdType = ShutdownFlags.Shutdown
            Case 2
                getSdType = ShutdownFlags.PowerOff
            Case 3
                getSdType = ShutdownFlags.Reboot
            Case 4
                getSdType = ShutdownFlags.Suspend
            Case 5
                getSdType = ShutdownFlags.Hibernate
        End Select
        If CBForce.Checked Then
            getSdType = getSdType Or ShutdownFlags.ExitApplicationFirst Or ShutdownFlags.ForceIfHung
        End If
    End Function

    Private Sub ImplementsIMultilingual_OnLanguageChanged(ByVal message As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Sub ImplementsIMultilingual_ReLoadLanguage(ByVal message As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    ''' <summary>
    ''' Fixed identifier returned to the menu visitor registry for this page type.
    ''' </summary>
    Private Function GetsUniqueStringDescriptionForTheClass() As String Implements IMenuVisitor.GetName
        Return "ShutdownScheduler.TaskInformationControl"
    End Function
#End Region ' Private methods

End Class
