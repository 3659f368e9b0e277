' Adds a designer property named OS to every Windows Forms control, recording which PolicyFlags
' versions each control applies to. The values live in one shared dictionary keyed by control, so
' all provider instances read and write the same map. GetOs returns Value0 for a control never
' set, and SetOs adds a new entry or overwrites an existing one instead of failing on a duplicate
' key.
Namespace App
    ''' <summary>
    ''' Запоминает значения и настраивает интерфейс в соответствии с возможностями ОС.
    ''' </summary>
    <ComponentModel.ProvideProperty("OS", GetType(Windows.Forms.Control))> _
    Friend NotInheritable Class WindowsVersionProvider
        Inherits ComponentModel.Component
        Implements ComponentModel.IExtenderProvider

        Public Shared OsVersionByControl As New Generic.Dictionary(Of Windows.Forms.Control, ExplorerPolicies.PolicyFlags)

        Public Function CanExtend(ByVal extendee As Object) As Boolean Implements ComponentModel.IExtenderProvider.CanExtend
            Return TypeOf extendee Is Windows.Forms.Control
        End Function

        <ComponentModel.DefaultValue(GetType(ExplorerPolicies.PolicyFlags), "None")> _
        Public Function GetOs(ByVal ctrl As Windows.Forms.Control) As ExplorerPolicies.PolicyFlags
            If OsVersionByControl.ContainsKey(ctrl) Then
                Return OsVersionByControl(ctrl)
            Else
                Return ExplorerPolicies.PolicyFlags.Value0
            End If
        End Function

        Public Sub SetOs(ByVal ctrl As Windows.Forms.Control, ByVal value As ExplorerPolicies.PolicyFlags)
            If OsVersionByControl.ContainsKey(ctrl) Then
                OsVersionByControl(ctrl) = value
            Else
                OsVersionByControl.Add(ctrl, value)
            End If
        End Sub
    End Class
End Namespace
