' Lets the user edit a shell item's name, description, command and icon, with each value read and
' written straight through the matching text box. The command can be filled from the shared
' EditBox dialog and the icon path from the ConfigStore file dialog. The panel-host hooks do no
' work.
Imports Localization
Imports System.Windows
Namespace App
Friend NotInheritable Class ShellItemEditor : Implements IPanelHost
    ''' <summary>
    ''' Stays False in the shown code and is passed to Showbox on each command edit.
    ''' </summary>
    Dim inichecbox As Boolean = False
    Public Sub New()

        InitializeComponent()

        ' InitializeComponent must run first, since it creates the language manager and the
        ' controls whose texts it loads.
        KryptonLanguageManager1.LoadTexts()

    End Sub
    ''' <summary>
    ''' No separate copy is kept, so a get returns whatever the box holds at that moment.
    ''' </summary>
    Public Property NameText() As String
        Get
            Return NameBox.Text
        End Get
        Set(ByVal value As String)
            NameBox.Text = value
        End Set
    End Property

    Public Property DescriptionText() As String
        Get
            Return TBdesc.Text
        End Get
        Set(ByVal value As String)
            TBdesc.Text = value
        End Set
    End Property
    Public Property CommandText() As String
        Get
            Return CommandBox.Text
        End Get
        Set(ByVal value As String)
            CommandBox.Text = value
        End Set
    End Property

    Public Property IconText() As String
        Get
            Return TBicon.Text
        End Get
        Set(ByVal value As String)
            TBicon.Text = value
        End Set
    End Property
    Private Sub Butcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butcmd.Click
        ' CommandBox changes only when the dialog returns OK; any other result leaves the current
        ' command as it is.
        If EditBox.Instance.Showbox(inichecbox) = Windows.Forms.DialogResult.OK Then
            CommandBox.Text = EditBox.Instance.value
        End If
    End Sub

    Private Sub Buticon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buticon.Click
        ' The icon path changes only on OK.
        If SystemHelper.ConfigStore.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TBicon.Text = SystemHelper.ConfigStore.filename
        End If
    End Sub

    ''' <summary>
    ''' Visit and Leave do nothing with the passed state.
    ''' </summary>
    Private Sub Init(ByVal a As PanelState) Implements IPanelHost.Visit
    End Sub

    Private Sub OnLanguage(ByVal a As PanelState) Implements IPanelHost.Leave
    End Sub

    Private Function PackageName() As String Implements IPanelHost.GetName
        Return "WellaLor.ShellItemEditor"
    End Function

End Class
End Namespace
