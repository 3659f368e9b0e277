''' <summary>
''' Option panel whose constructor only runs InitializeComponent to set up its controls.
''' </summary>
Friend NotInheritable Class ActionOptionPanel

    Public Sub New()
        InitializeComponent()

    End Sub


End Class
