''' <summary>
''' Option panel that creates its controls first, so the default alignment list exists before it is
''' filled.
''' </summary>
Friend NotInheritable Class AlignOptionPanel

    Public Sub New()

        InitializeComponent()
        ' Nine positions listed row by row, so index 4 is Center.
        DefaultAlignComboBox.Items.AddRange(New Object() {"Top left", "Top center", "Top right", "Middle left", "Center", "Middle right", "Bottom left", "Bottom center", "Bottom right"})
    End Sub

End Class
