''' <summary>
''' Lets the user choose how names are split: a space, all punctuation marks, or a custom separator
''' typed into a text box. The selection is read from and written to the radio buttons. ValueChanged
''' is raised once when the selection moves, and on text edits only while the custom mode is
''' selected. The Visit and Leave members do nothing, and GetName supplies the option key.
''' </summary>
Friend NotInheritable Class SeperatorSelector : Implements IMenuVisitor
    Public Event ValueChanged As EventHandler

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property SeparatorMode As SeparatorKind
        Get
            ' Buttons are checked in this order. If none is checked, no Return runs and the getter
            ' yields the enum's zero value.
            If RBSpace.Checked Then
                Return SeparatorKind.Space
            Else : If RBAllPunctuationMarks.Checked Then
                    Return SeparatorKind.AllPunctuationMarks
                Else : If RBCustom.Checked Then
                        Return SeparatorKind.CustomSeparator
                    End If
                End If
            End If
        End Get
        Set(ByVal value As SeparatorKind)
            ' A value outside these three cases leaves the buttons as they are.
            Select Case value
                Case SeparatorKind.Space
                    Me.RBSpace.Checked = True
                Case SeparatorKind.AllPunctuationMarks
                    Me.RBAllPunctuationMarks.Checked = True
                Case SeparatorKind.CustomSeparator
                    Me.RBCustom.Checked = True
            End Select
        End Set
    End Property

    Public Property CustomText As String
        Get
            Return TBCustomSeperator.Text
        End Get
        Set(ByVal value As String)
            TBCustomSeperator.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Setting SeparatorMode in code also reaches this handler when the checked button changes, so
    ''' listeners hear about programmatic changes too.
    ''' </summary>
    Private Sub RB_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RBSpace.CheckedChanged, RBAllPunctuationMarks.CheckedChanged, RBCustom.CheckedChanged
        ' Only the newly checked button raises the event, one notification per switch.
        If CType(sender, ComponentFactory.Krypton.Toolkit.KryptonRadioButton).Checked Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
    End Sub

    Private Sub TBCustomSeperator_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TBCustomSeperator.TextChanged
        ' The custom text only matters for the custom separator.
        If SeparatorMode = SeparatorKind.CustomSeparator Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
    End Sub

    Private Sub Init(ByVal context As ConfigNode) Implements IMenuVisitor.Visit

    End Sub


    Private Sub Init_NoParent(ByVal context As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function GetOptionName() As String Implements IMenuVisitor.GetName
        Return "RenameFiles.SeperatorSelector"
    End Function
End Class
