' Presents case-renaming options as a view: a combo box picks the case mode, and three radio
' buttons plus a text box pick the word separator. The properties read and write those controls
' directly, so the control state is the only storage. ValueChanged is raised when the mode
' changes, when a radio button becomes checked, or when the text changes while the custom
' separator is chosen. The separator group is visible only while the mode at index 3 is selected.
Partial Friend Class CaseRenamingControl
    Implements IRenameView, IMenuVisitor

    Public Event ValueChanged As EventHandler

    Public Sub New()

        InitializeComponent()
        ' Starts on the first mode so that CaseModeValue does not cast an unselected index of -1.
        Me.CbBCaseMode.SelectedIndex = 0
    End Sub

    Public Property CaseModeValue As CaseMode
        Get
            ' Relies on CaseMode values matching the combo item order, so index 3 becomes the
            ' member whose value is 3.
            Return CType(Me.CbBCaseMode.SelectedIndex, CaseMode)
        End Get
        Set
            Me.CbBCaseMode.SelectedIndex = CInt(Value)
        End Set
    End Property

    Public Property SeparatorValue As SeparatorKind
        Get
            ' If no radio button is checked, the getter ends without a Return and yields
            ' SeparatorKind's default value.
            If RBSpace.Checked Then
                Return SeparatorKind.Space
            ElseIf RBAllPunctuationMarks.Checked Then
                Return SeparatorKind.AllPunctuationMarks
            ElseIf RBCustom.Checked Then
                Return SeparatorKind.CustomSeparator
            End If
        End Get
        Set(value As SeparatorKind)
            Select Case value
                Case SeparatorKind.Space
                    RBSpace.Checked = True
                Case SeparatorKind.AllPunctuationMarks
                    RBAllPunctuationMarks.Checked = True
                Case SeparatorKind.CustomSeparator
                    RBCustom.Checked = True
            End Select
        End Set
    End Property

    Public Property ActionText As String
        Get
            Return Me.TBCustomSeperator.Text
        End Get
        Set
            Me.TBCustomSeperator.Text = Value
        End Set
    End Property

    Private Sub SelectedIndex_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles CbBCaseMode.SelectedIndexChanged
        Me.GSeperator.Visible = CbBCaseMode.SelectedIndex = 3
        RaiseEvent ValueChanged(Me, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' CheckedChanged fires on both the button losing its check and the one gaining it, so the
    ''' filter raises the event once per switch.
    ''' </summary>
    Private Sub CheckedChanged_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles RBAllPunctuationMarks.CheckedChanged, RBCustom.CheckedChanged, RBSpace.CheckedChanged
        If CType(sender, ComponentFactory.Krypton.Toolkit.KryptonRadioButton).Checked Then
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End If
    End Sub
    Private Sub TBCustomSeperator_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TBCustomSeperator.TextChanged
        ' Text edits only affect the result when the custom separator is active.
        If (SeparatorValue = SeparatorKind.CustomSeparator) Then
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End If
    End Sub

    Private Sub SetEnableGroup(ByVal context As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub EnableGroup(ByVal context As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function GetName() As String Implements IMenuVisitor.GetName
        Return "RenameFiles.CaseControl"
    End Function
End Class
