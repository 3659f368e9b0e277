' Collects a task's name, comment, hidden flag and show-after-create flag into the shared
' TaskSettings model. The constructor registers the page with FormRegistry and keeps the model.
' Focus suggests a name, and Save checks the name before copying the form values into the model.
' Completion handlers are held as one multicast delegate.
Imports ShutdownScheduler.c
Imports ShutdownScheduler.c.c

Friend NotInheritable Class TaskNameControl
    Implements IWizardPage, IMenuVisitor

#Region "Variables"
    Private ReadOnly Validator As New ErrorNotifier
    Private ReadOnly TaskData As TaskSettings
    Public Sub New(Model As TaskSettings)
        InitializeComponent()
        FormRegistry.RegisterVisitor(Me)
        TaskData = Model
    End Sub
#End Region

#Region "Methods"
    Private Function Save() As Boolean Implements IWizardPage.Save
        With TaskData
            'nếu người dùng không cho tên tác vụ thì yêu cầu họ đưa tên cho tác vụ đó
            If TBName.TextLength = 0 Then
                Validator.ShowError(TBName, ErrorKind.Empty)
                Return False
            End If
            'nếu người dùng đặt một cái tên tác vụ giống với một cái mà đã tồn tại thì yêu cầu đặt lại
            If Program.ShutdownApp.IsTaskExist(TBName.Text & ".job") Then
                CType(Validator, ErrorProvider).SetError(TBName, Utilities.Messages(6))
                Return False
            End If
            ' The fields are written only after both checks pass, so a rejected name leaves
            ' TaskData unchanged.
            .TaskName = TBName.Text
            .TaskComment = TBComment.Text
            .Hidden = CBHide.Checked
            .ShowAfterCreate = CBprop.Checked
        End With
        Return True
    End Function
#End Region

#Region "Events"
    Private CompletedHandlers As IWizardPage.PageCompletedHandler

    Private Sub AddCompletedHandler(Handler As IWizardPage.PageCompletedHandler) Implements IWizardPage.AddCompletedHandler
        ' Combine accepts Nothing as the current list, so the first handler becomes the whole
        ' list, and adding the same handler twice makes it run twice.
        CompletedHandlers = CType([Delegate].Combine(CompletedHandlers, Handler), IWizardPage.PageCompletedHandler)
    End Sub

    Private Sub RemoveCompletedHandler(Handler As IWizardPage.PageCompletedHandler) Implements IWizardPage.RemoveCompletedHandler
        ' Removing the only remaining handler sets the field back to Nothing.
        CompletedHandlers = CType([Delegate].Remove(CompletedHandlers, Handler), IWizardPage.PageCompletedHandler)
    End Sub

    Private Sub RaiseActivated(Message As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Sub RaiseDeactivated(Message As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

#End Region

#Region "Inherited Functions"
    Private Sub Focus() Implements IWizardPage.Focus
        ' A name is filled in only when the box is empty, so a name the user typed survives later
        ' refocusing.
        If TBName.TextLength = 0 Then
            If TaskData.Mode = Toggle.Disabled Then 'đặt Text mặc định
                TBName.Text = "WellaLor - Scheduled Shutdown"
            Else
                TBName.Text = "WellaLor - Scheduled Message"
            End If
        End If
    End Sub
#End Region

    Public Function GetObjectName() As String Implements IMenuVisitor.GetName
        Return "ShutdownScheduler.TaskNameControl"
    End Function

End Class
