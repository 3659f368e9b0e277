Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' Snap offset keeps NumericUpDown default limits, so values stay 0 to 100.
''' </summary>
Friend NotInheritable Class GeneralOptionPanel
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
