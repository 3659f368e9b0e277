' Exposes a numeric up-down's value as an Int32 Length. It raises LengthChanged on every value
' change, including ones made through the Length setter. Visit and Leave are empty, so config
' nodes leave it untouched, and GetName returns a fixed key.
Partial Friend Class LengthSelector
    Implements IMenuVisitor
    Implements IRenameView
#Region "Properties"
    Public Property Length() As Int32
        Get
            Return NUD.Value
        End Get
        Set(ByVal value As Int32)
            NUD.Value = value
        End Set
    End Property
#End Region
#Region "Events"
    Public Event LengthChanged As System.EventHandler
#End Region

    Private Sub _ValueChanged(sender As System.Object, e As System.EventArgs) Handles NUD.ValueChanged
        RaiseEvent LengthChanged(Me, System.EventArgs.Empty)
    End Sub

#Region "IRenameOptionControl Members"
    Public Sub SetConfig(ByVal config As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Public Sub OnEdit(ByVal config As ConfigNode) Implements IMenuVisitor.Leave

    End Sub


    Public Function GetName() As String Implements IMenuVisitor.GetName
        Return "RenameFiles.OtherControls"
    End Function
#End Region
End Class
