' Adds a designer-visible Renderer property of type MenuSide to every ToolStrip. Each strip's
' choice is remembered in a dictionary, and a matching renderer is applied whenever the property
' is set.
Imports System.ComponentModel
Namespace App.Controls

<ProvideProperty("Renderer", GetType(ToolStrip))>
Public NotInheritable Class RendererExtender
    Inherits Component
    Implements IExtenderProvider

    Private renderers As New Dictionary(Of ToolStrip, MenuSide)

    Public Function CanExtend(extendee As Object) As Boolean Implements IExtenderProvider.CanExtend
        Return TypeOf extendee Is ToolStrip
    End Function

    <DefaultValue(GetType(MenuSide), "Left")>
    Public Function GetRenderer(strip As ToolStrip) As MenuSide
        ' Strips never set report Left, matching the DefaultValue attribute.
        If renderers.ContainsKey(strip) Then Return renderers(strip)
        Return MenuSide.Left
    End Function
    Public Sub SetRenderer(strip As ToolStrip, value As MenuSide)
        If renderers.ContainsKey(strip) Then
            renderers(strip) = value
        Else
            ' Entries are added or overwritten but never removed here.
            renderers.Add(strip, value)
        End If

        ' Left clears the strip's renderer and Center assigns the shared ThemeRenderer.Instance;
        ' Right picks one or the other from AppPaths.Version converted to an integer.
        Select Case value
            Case MenuSide.Left
                strip.Renderer = Nothing
            Case MenuSide.Center
                strip.Renderer = ThemeRenderer.Instance
            Case MenuSide.Right
                If CInt(AppPaths.Version) < 4 Then
                    strip.Renderer = Nothing
                Else
                    strip.Renderer = ThemeRenderer.Instance
                End If

        End Select

    End Sub

End Class
End Namespace
