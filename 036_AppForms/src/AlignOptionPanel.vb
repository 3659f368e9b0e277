Friend NotInheritable Class AlignOptionPanel

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent runs, so call it first.
    ''' </summary>
    Public Sub New()

        InitializeComponent()
    End Sub

End Class
