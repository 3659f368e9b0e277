Namespace App.Shell
    ''' <summary>
    ''' A named value of a ConfigNode.
    ''' </summary>
    Public NotInheritable Class ConfigSetting
        Public Property Name As String
        Public Property Value As Object
    End Class
End Namespace
