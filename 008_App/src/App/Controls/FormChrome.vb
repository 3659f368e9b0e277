Imports ComponentFactory.Krypton.Toolkit

Namespace App.Controls
    Public NotInheritable Class FormChrome
        Private Sub New()
        End Sub

        ''' <summary>
        ''' A themed form draws its own frame when the suite allows it (KryptonManager) and the
        ''' form's ChromeEnabled is set; a plain form keeps the system's frame.
        ''' </summary>
        Public Shared Sub Apply(ByVal form As Form)
            Dim themed As ThemedForm = TryCast(form, ThemedForm)
            If themed IsNot Nothing Then themed.AllowFormChrome = KryptonManager.AllowFormChrome AndAlso themed.ChromeEnabled
        End Sub
    End Class
End Namespace
