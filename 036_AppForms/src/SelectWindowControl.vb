''' <summary>
''' Edits a WindowRule through a form. Assigning Rule fills the controls from that rule, or clears
''' them when it is Nothing, and ApplyToRule copies the controls back into the same rule object.
''' Edits stay in the controls until ApplyToRule is called. Class, caption and program can be filled
''' by picking a live window or by choosing an executable file, and both paths also try to capture
''' an icon into windowIcon. ApplyToRule writes that icon to the rule only when one was captured
''' after the rule was assigned.
''' </summary>
Friend NotInheritable Class SelectWindowControl
    ''' <summary>
    ''' Create the gui
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Property EnableChecked() As Boolean
        Get
            Return CBEnable.Checked
        End Get
        Set(ByVal value As Boolean)
            CBEnable.Checked = value
        End Set
    End Property

    Public Property WindowName() As String
        Get
            Return TBName.Text
        End Get
        Set(ByVal value As String)
            TBName.Text = value
        End Set
    End Property

    Public Property Rule() As WindowRule
        Get
            Return Me.currentRule
        End Get
        Set(ByVal value As WindowRule)
            currentRule = value
            If Me.currentRule Is Nothing Then
                Me.ClearControls()
            Else
                ' The icon is reset before loading, so an icon picked while the previous rule was
                ' shown is not written into the newly assigned rule by a later ApplyToRule.
                windowIcon = Nothing
                Me.LoadFromRule()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The class name, caption and program path are taken from the picked window. If reading its
    ''' icon fails, windowIcon keeps whatever value it held before.
    ''' </summary>
    Private Sub WindowSelected(ByVal win As WindowInfo) Handles WF.WindowSelected
        TBClass.Text = win.Name
        TBCaption.Text = win.Text
        TBProgram.Text = System.Diagnostics.Process.GetProcessById(win.ProcessId).MainModule.FileName
        Try
        Me.windowIcon = win.GetIcon(True).ToBitmap
        Catch
        End Try
    End Sub

    Dim windowIcon As Bitmap
    Private Sub ButSelectProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSelectProgram.Click
        ' The dialog is created on the first click and the same instance is reused on later
        ' clicks.
        If Me.openDialog Is Nothing Then Me.openDialog = New OpenFileDialog With {.Filter = "*.exe|*.exe|*|*"}
        If Me.openDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            TBProgram.Text = Me.openDialog.FileName

            ' Get the icon.
            Try
                Me.windowIcon = ShellHelper.GetFileIcon(Me.openDialog.FileName, True).ToBitmap
            Catch
            End Try
        End If
    End Sub

    Private openDialog As OpenFileDialog

    ''' <summary>
    ''' The rule's icon is not loaded into the controls. Exactly one radio button in each pair is
    ''' checked, chosen by the rule's Exact flags.
    ''' </summary>
    Private Sub LoadFromRule()
        If Me.currentRule IsNot Nothing Then
            CBEnable.Checked = Me.currentRule.Enabled
            TBName.Text = Me.currentRule.Name
            CBClass.Checked = Me.currentRule.MatchClassName
            TBClass.Text = Me.currentRule.ClassName
            CBCaption.Checked = Me.currentRule.MatchCaption
            TBCaption.Text = Me.currentRule.Caption
            If Me.currentRule.ExactCaption Then
                RBCaptionExact.Checked = True
            Else
                RBCaptionSubstring.Checked = True
            End If
            CBProgram.Checked = Me.currentRule.MatchProgram
            TBProgram.Text = Me.currentRule.Program
            If Me.currentRule.ExactProgram Then
                RBProgramExact.Checked = True
            Else
                RBProgramRelative.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False and changes nothing when no rule is assigned.
    ''' </summary>
    Public Function ApplyToRule() As Boolean
        If Me.currentRule IsNot Nothing Then
            Me.currentRule.Enabled = CBEnable.Checked
            Me.currentRule.Name = TBName.Text

            Me.currentRule.MatchClassName = CBClass.Checked
            Me.currentRule.ClassName = TBClass.Text
            Me.currentRule.ExactProgram = RBProgramExact.Checked
            Me.currentRule.MatchCaption = CBCaption.Checked
            Me.currentRule.Caption = TBCaption.Text
            Me.currentRule.ExactCaption = RBCaptionExact.Checked
            Me.currentRule.MatchProgram = CBProgram.Checked
            Me.currentRule.Program = TBProgram.Text
            ' Without a newly captured icon, the rule keeps its existing Icon.
            If windowIcon IsNot Nothing Then Me.currentRule.Icon = windowIcon
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Both radio buttons in each pair are unchecked, so neither matching mode is shown while no
    ''' rule is assigned.
    ''' </summary>
    Private Sub ClearControls()
        CBEnable.Checked = False
        TBName.Clear()
        CBClass.Checked = False
        TBClass.Clear()
        CBCaption.Checked = False
        TBCaption.Clear()
        RBCaptionExact.Checked = False
        RBCaptionSubstring.Checked = False
        CBProgram.Checked = False
        TBProgram.Clear()
        RBProgramExact.Checked = False
        RBProgramRelative.Checked = False
        windowIcon = Nothing
    End Sub

    Private currentRule As WindowRule
End Class
