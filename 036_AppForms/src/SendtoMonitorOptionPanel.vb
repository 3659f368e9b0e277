Friend NotInheritable Class SendToMonitorOptionPanel
    ''' <summary>
    ''' InitializeComponent must run first, since it creates CB1 used next.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.CB1.ApplyTexts()
    End Sub


End Class
