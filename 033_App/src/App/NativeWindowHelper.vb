Namespace App
Friend NotInheritable Class NativeWindowHelper
    Private Sub New()
    End Sub

    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean
End Class
End Namespace
