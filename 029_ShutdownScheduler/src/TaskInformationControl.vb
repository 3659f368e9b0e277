Imports System.Runtime.CompilerServices

Friend NotInheritable Class TaskInformationControl
    Implements IWizardPage, c.IComponentView

    Private mTask As TaskSettings
    Private mErrorChecker As New c.c.ValidationProvider
    Private mCompletedHandler As IWizardPage.PageCompletedHandler

#Region "Public Properties"
    Public ReadOnly Property Task() As TaskSettings
        Get
            Return mTask
        End Get
    End Property
#End Region 'Public Properties

#Region "Public Events"
    <MethodImpl(MethodImplOptions.Synchronized)> _
    Private Sub AddCompletedHandler(ByVal handler As IWizardPage.PageCompletedHandler) Implements IWizardPage.AddCompletedHandler
        ' Synchronized locks the instance so concurrent add and remove calls cannot lose a
        ' handler.
        mCompletedHandler = CType([Delegate].Combine(mCompletedHandler, handler), IWizardPage.PageCompletedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)> _
    Private Sub RemoveCompletedHandler(ByVal handler As IWizardPage.PageCompletedHandler) Implements IWizardPage.RemoveCompletedHandler
        mCompletedHandler = CType([Delegate].Remove(mCompletedHandler, handler), IWizardPage.PageCompletedHandler)
    End Sub
#End Region ' Public Events

#Region "Public Methods"
    Public Sub New()
        InitializeComponent()
        Me.ErrorProvider.d()
        ' The designer leaves nothing selected. Setting index 0 raises SelectedIndexChanged, which
        ' brings PnSd to the front.
        If CbBType.SelectedIndex < 0 Then CbBType.SelectedIndex = 0
        If CbBSdType.SelectedIndex < 0 Then CbBSdType.SelectedIndex = 0
        If TBSdContent.TextLength = 0 Then TBSdContent.Text = Utilities.Messages(3)
        c.AppRegistry.c(Me)
    End Sub

    Public Sub New(ByVal task As TaskSettings)
        Me.New()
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

    Private Sub checkCBCPw() Implements IWizardPage.a
        If CbBType.SelectedIndex < 0 Then CbBType.SelectedIndex = 0
        If CbBSdType.SelectedIndex < 0 Then CbBSdType.SelectedIndex = 0
    End Sub

    Public Function SaveToTask() As Boolean Implements IWizardPage.a
        ' Validate before touching mTask, so a password mismatch leaves the existing task, or
        ' Nothing, unchanged.
        If CheckInput() = False Then Return False
        If mTask Is Nothing Then mTask = New TaskSettings
        With mTask
            ' Relies on CbBType's item order (shutdown first, message second) matching the Toggle
            ' values.
            .a = CType(CbBType.SelectedIndex, Toggle)
            .fm = getSdType()
            .fn = CBSdMsg.Checked
            .fo = TBSdTitle.Text
            .fp = TBSdContent.Text
            ' NUDSd is bounded 10 to 3600 seconds and NUDMsg 0 to 86400, so CInt cannot overflow.
            .ft = CInt(NUDSd.Value)
            .f = TBpw.Text
            .fu = CInt(NUDMsg.Value)
            .fr = TBMsgTitle.Text
            .fq = TBMsgContent.Text
            .b = CBsound.Checked
            .fs = TBSound.Text
            ' Standby without a warning message asks for confirmation, with No as the default
            ' button. The task fields are already written when this returns False.
            If .a = Toggle.Disabled AndAlso
                .fm = c.a.a.ExitOption.Standby AndAlso
                Not CBSdMsg.Checked Then
                Return MessageBox.Show(Utilities.Messages(4), "!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) =
                    DialogResult.Yes
            End If
        End With
        Return True
    End Function
#End Region 'Public Method

#Region "Private Methods"
    Private Function CheckInput() As Boolean
        ' Clear earlier markers so a corrected field stops showing its error.
        mErrorChecker.Clear()
        ' Two empty boxes compare equal, so saving with no cancel password is accepted.
        If String.Compare(TBpw.Text, TBpw2.Text) = 0 Then
            Return True
        End If
        mErrorChecker.a(TBpw, 3)
        Return False
    End Function

    Private Function getSdType() As c.a.a.ExitOption
        ' The case order must match the item order in CbBSdType's designer list.
        Select Case CbBSdType.SelectedIndex
            Case 0
                getSdType = c.a.a.ExitOption.LogOff
            Case 1
                getSdType = c.a.a.ExitOption.Shutdown
            Case 2
                getSdType = c.a.a.ExitOption.PowerOff
            Case 3
                getSdType = c.a.a.ExitOption.Reboot
            Case 4
                getSdType = c.a.a.ExitOption.Standby
            Case 5
                getSdType = c.a.a.ExitOption.Hibernate
        End Select
        If CBForce.Checked Then
            ' ExitOption is combined as flags, so forcing adds to the chosen action rather than
            ' replacing it.
            getSdType = getSdType Or c.a.a.ExitOption.Force Or c.a.a.ExitOption.ForceIfHung
        End If
    End Function

    Private Sub ImplementsIMultilingual_OnLanguageChanged(ByVal message As c.ComponentMessage) Implements c.IComponentView.b

    End Sub

    Private Sub ImplementsIMultilingual_ReLoadLanguage(ByVal message As c.ComponentMessage) Implements c.IComponentView.a

    End Sub

    Private Function GetsUniqueStringDescriptionForTheClass() As String Implements c.IComponentView.a
        Return "ShutdownScheduler.TaskInformationControl"
    End Function
#End Region ' Private methods

End Class
