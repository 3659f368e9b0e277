' Shows a substring start position as three radio buttons (begin, end, custom), a numeric count
' and a from-end check box, and maps their state onto the Position, Count and FromEnd properties.
' Every change that can alter the effective position is reported through one PositionChanged
' event. Count and from-end edits are reported only in custom mode. The visitor methods are empty,
' so values arrive only through the properties.
Imports ComponentFactory.Krypton.Toolkit

Partial Friend Class StartPositionSelector
    Implements IMenuVisitor
    Implements IRenameView


#Region "Properties"

#Region "Group Position"

    Public ReadOnly Property GroupPosition As KryptonHeaderGroup
        Get
            Return GPosition
        End Get
    End Property


    Public Property Position() As SubstringMode
        Get
            If RBBegin.Checked Then
                Return SubstringMode.FromStart
            ElseIf RBEnd.Checked Then
                Return SubstringMode.FromEnd
            ElseIf RBCustom.Checked Then
                Return SubstringMode.Custom
            Else
                ' Reached only when no radio button is checked; it yields the enum's default value
                ' rather than a distinct "none" mode.
                Return Nothing
            End If
        End Get
        Set(ByVal value As SubstringMode)
            ' A value outside the three listed modes leaves the current radio selection unchanged.
            Select Case value
                Case SubstringMode.FromStart
                    RBBegin.Checked = True
                Case SubstringMode.FromEnd
                    RBEnd.Checked = True
                Case SubstringMode.Custom
                    RBCustom.Checked = True
            End Select
        End Set
    End Property

    Public Property Count As Int32
        Get
            Return NUD.Value
        End Get
        Set(ByVal value As Int32)
            NUD.Value = value
        End Set
    End Property

    Public Property FromEnd As Boolean
        Get
            Return CBFromEnd.Checked
        End Get
        Set(ByVal value As Boolean)
            CBFromEnd.Checked = value
        End Set
    End Property
#End Region

#End Region

#Region "Event PositionChanged"
    Public Event PositionChanged As System.EventHandler
#End Region

#Region "Handle"
    Private Sub CBFromBack_CheckChanged(sender As System.Object, e As System.EventArgs) Handles CBFromEnd.CheckedChanged
        ' Count and FromEnd affect the result only in custom mode, so edits made while begin or
        ' end is selected raise nothing.
        If Position = SubstringMode.Custom Then
            RaiseEvent PositionChanged(Me, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub _ValueChanged(sender As System.Object, e As System.EventArgs) Handles NUD.ValueChanged
        If Position = SubstringMode.Custom Then
            RaiseEvent PositionChanged(Me, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub _PositionTypeChanged(sender As System.Object, e As System.EventArgs) Handles RBBegin.CheckedChanged, RBCustom.CheckedChanged, RBEnd.CheckedChanged
        ' A switch fires CheckedChanged on both the button being cleared and the one being
        ' checked. Acting only for the checked sender raises PositionChanged once per switch.
        If DirectCast(sender, KryptonRadioButton).Checked Then
            RaiseEvent PositionChanged(Me, System.EventArgs.Empty)
        End If
    End Sub
#End Region

#Region "IRenameOptionControl Members"

    Public Sub SetConfig(ByVal config As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Public Sub OnEdit(ByVal config As ConfigNode) Implements IMenuVisitor.Leave

    End Sub


    Public Function GetName() As String Implements IMenuVisitor.GetName
        Return "RenameFiles.PositionSelector"
    End Function
#End Region


End Class
