Imports ComponentFactory.Krypton.Toolkit
Imports MineLor.Windows
Imports MineLor.Windows.Shell

''' <summary>
''' Header groups stretch sideways; AutoScroll shows scrollbars when the height runs short.
''' </summary>
Friend NotInheritable Class FreezeSupportOptionPanel

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
