Imports System.ComponentModel

Namespace App
Friend Enum DropDownStyle
    Normal
    ''' <summary>
    ''' No margin round the content and no shadow.
    ''' </summary>
    Flat
End Enum

''' <summary>
''' A drop-down whose whole content is one control.
''' </summary>
Friend Class DropDownContainer
    Inherits ToolStripDropDown

    Private m_Content As Control

    ''' <summary>
    ''' True gives the content the focus when the drop-down opens.
    ''' </summary>
    Public Property FocusOnOpen As Boolean = True

    Public Sub ApplyStyle(ByVal style As DropDownStyle)
        If style = DropDownStyle.Flat Then
            Padding = Padding.Empty
            DropShadowEnabled = False
        End If
    End Sub

    Public Sub SetContent(ByVal content As Control)
        m_Content = content
        Items.Clear()
        Items.Add(New ToolStripControlHost(content) With {.AutoSize = False, .Margin = Padding.Empty, .Padding = Padding.Empty})
    End Sub

    ''' <summary>
    ''' The drop-down takes the size the content has when it opens.
    ''' </summary>
    Protected Overrides Sub OnOpening(ByVal e As CancelEventArgs)
        Items(0).Size = m_Content.Size
        MyBase.OnOpening(e)
    End Sub

    Protected Overrides Sub OnOpened(ByVal e As EventArgs)
        If FocusOnOpen Then m_Content.Focus()
        MyBase.OnOpened(e)
    End Sub
End Class
End Namespace
