''' <summary>
''' The tool strips' text extender. Its images are the ones the designer gives the items: the
''' suite ships no image set for the common texts.
''' </summary>
Friend Class MenuBarPanel
    Inherits MineLor.CommonTextProvider

    Public Sub ApplyImages()
    End Sub
End Class
