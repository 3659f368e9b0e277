Partial Class TakeSnapshotOptionPanel

    Public Sub New()
        InitializeComponent()
        ' Item i is the capture mode of value i.
        CaptureModeComboBox.Items.AddRange(New Object() {"Window", "Window's client area", "Application's windows"})
    End Sub
End Class
