Namespace c.c
    ''' <summary>
    ''' The tab control of the tweak panels' pages.
    ''' </summary>
    Public Class PolicyTabControl
        Inherits TabControl

        ''' <summary>
        ''' False shows the tab headers as Windows draws them; True leaves them to DrawItem.
        ''' </summary>
        Public Property DrawTabs As Boolean
            Get
                Return DrawMode = TabDrawMode.OwnerDrawFixed
            End Get
            Set(ByVal value As Boolean)
                DrawMode = If(value, TabDrawMode.OwnerDrawFixed, TabDrawMode.Normal)
            End Set
        End Property

        ''' <summary>
        ''' Gives a page the text of a value as its caption.
        ''' </summary>
        Public Sub SetToolCaption(ByVal page As TabPage, ByVal text As MineLor.CommonText)
            page.Text = MineLor.CommonTextProvider.GetText(text)
        End Sub
    End Class
End Namespace
