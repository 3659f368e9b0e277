<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class ComponentHostControl
    Inherits System.Windows.Forms.UserControl
    Implements IActivatable, IContainerEvents

    'UserControl 重写了 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not ara Is Nothing Then
            ara.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
