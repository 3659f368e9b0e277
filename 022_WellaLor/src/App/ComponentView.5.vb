Imports c

Namespace App
    <Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Friend NotInheritable Class ComponentView
        Inherits UserControl
        Implements IPolicy, IPanelHost

        Partial Private Structure ColumnEntry
            ''' <summary>
            ''' Pairs a special-folder value with the shell object it belongs to, storing each
            ''' argument unchanged in its own field.
            ''' </summary>
            Public Sub New(ByVal UserNam As ShellClass.SpecialFolder, ByVal UserDomain As ShellClass)
                Folder = UserNam
                ShellItem = UserDomain
            End Sub
        End Structure

        Private Sub ApplyPanelState(ByVal state As PanelState) Implements IPanelHost.b
            ' Copies the header text of the first two columns from the ControlPanelCheck list view
            ' to the DesktopTab one; DirectCast throws unless both results are ListView instances,
            ' and each view needs at least two columns or the indexer throws.
            DirectCast(DesktopTab(), ListView).Columns(0).Text = DirectCast(ControlPanelCheck(), ListView).Columns(0).Text
            DirectCast(DesktopTab(), ListView).Columns(1).Text = DirectCast(ControlPanelCheck(), ListView).Columns(1).Text
        End Sub
        Private Sub ResetPanelState(ByVal state As PanelState) Implements IPanelHost.a
        End Sub
        ''' <summary>
        ''' The host identifies this panel by this fixed key.
        ''' </summary>
        Private Function PanelKey() As String Implements IPanelHost.a
            Return "WellaLor.PanelDesktop"
        End Function
    End Class
End Namespace
