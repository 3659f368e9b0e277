' Collects the account a scheduled task runs under for a wizard and, on save, writes it into the
' TaskSettings given to the constructor. CBLogged chooses between the logged-on user, which needs
' no password, and a named account with a password; its handler disables the two text boxes to
' match.
Imports MineLor
Imports System.Runtime.CompilerServices
Imports System.Security.Principal

Friend NotInheritable Class RunAsSettingsControl : Implements IWizardPage, IMenuVisitor
    Sub New(ByVal UserTask As TaskSettings)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call FormRegistry.RegisterVisitor(Me)
        m_UserTask = UserTask
    End Sub
    Private m_Validator As New ErrorNotifier

#Region " Interface stuff "
    Sub ReadyToSave() Implements IWizardPage.Focus
        ' Pre-fills an empty account box with the current Windows identity so the user sees the
        ' default; text already typed is kept.
        If TBAcc.TextLength = 0 Then TBAcc.Text = WindowsIdentity.GetCurrent.Name
    End Sub

    Private m_CompletedHandler As IWizardPage.PageCompletedHandler

    ''' <summary>
    ''' Synchronized locks on this instance, so concurrent add and remove calls cannot overwrite
    ''' each other's combined delegate.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)>
    Sub AddCompletedHandler(ByVal handler As IWizardPage.PageCompletedHandler) Implements IWizardPage.AddCompletedHandler
        m_CompletedHandler = DirectCast([Delegate].Combine(m_CompletedHandler, handler), IWizardPage.PageCompletedHandler)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)>
    Sub RemoveCompletedHandler(ByVal handler As IWizardPage.PageCompletedHandler) Implements IWizardPage.RemoveCompletedHandler
        m_CompletedHandler = DirectCast([Delegate].Remove(m_CompletedHandler, handler), IWizardPage.PageCompletedHandler)
    End Sub

    Function Validated() As Boolean Implements IWizardPage.Save
        With m_UserTask
            ' Example: CBLogged checked and both boxes empty, the account becomes the current
            ' user, the password check is skipped, and Password is saved as an empty string.
            If TBAcc.TextLength = 0 Then
                If CBLogged.Checked Then
                    TBAcc.Text = WindowsIdentity.GetCurrent.Name
                Else
                    m_Validator.ShowError(TBAcc, ErrorKind.Empty)
                    Return False
                End If
            End If
            ' A password is required only for a named account; nothing is written to m_UserTask
            ' until every check passes.
            If CBLogged.Checked = False AndAlso TBPw.TextLength = 0 Then m_Validator.ShowError(TBPw, ErrorKind.Empty) : Return False
            .IsRunWhenUserLogged = CBLogged.Checked
            .UserName = TBAcc.Text
            .Password = TBPw.Text
        End With

        Return True
    End Function
#End Region

    Private m_UserTask As TaskSettings
    Private Sub CBLogged_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBLogged.CheckedChanged
        TBAcc.Enabled = Not CBLogged.Checked
        TBPw.Enabled = Not CBLogged.Checked
    End Sub

    Private Sub OnLanguageChanged(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub OnThemeChanged(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function CtrlName() As String Implements IMenuVisitor.GetName
        Return "ShutdownScheduler.TaskUserControl"
    End Function
End Class
