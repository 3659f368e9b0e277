Imports System.Windows.Forms.VisualStyles

Namespace App.Controls
    ''' <summary>
    ''' How an ImageButton draws its face in each state: as the system draws a push button.
    ''' </summary>
    Public Class ThemeSource
        Public Enum PaletteMode
            Auto
            Normal
            VistaBlack
            SilverRed
        End Enum

        Public Enum ButtonDrawState
            Normal
            Focused
            Hover
            Down
            Disabled
        End Enum

        ''' <summary>
        ''' Raised when the palette's look changes, so the buttons that use it redraw.
        ''' </summary>
        Public Event PaletteChanged As EventHandler

        Public Shared Function FromMode(ByVal mode As PaletteMode) As ThemeSource
            Return New ThemeSource()
        End Function

        ''' <summary>
        ''' The number of states drawn, one for each ButtonDrawState.
        ''' </summary>
        Public ReadOnly Property Count As Integer
            Get
                Return [Enum].GetValues(GetType(ButtonDrawState)).Length
            End Get
        End Property

        Public ReadOnly Property ButtonSize As Size
            Get
                Return New Size(75, 23)
            End Get
        End Property

        ''' <summary>
        ''' The border on each side that the face keeps for itself.
        ''' </summary>
        Public ReadOnly Property Padding As Integer
            Get
                Return 3
            End Get
        End Property

        Public Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal state As ButtonDrawState)
            ButtonRenderer.DrawButton(g, bounds, ToPushButtonState(state))
        End Sub

        Private Shared Function ToPushButtonState(ByVal state As ButtonDrawState) As PushButtonState
            Select Case state
                Case ButtonDrawState.Focused : Return PushButtonState.Default
                Case ButtonDrawState.Hover : Return PushButtonState.Hot
                Case ButtonDrawState.Down : Return PushButtonState.Pressed
                Case ButtonDrawState.Disabled : Return PushButtonState.Disabled
                Case Else : Return PushButtonState.Normal
            End Select
        End Function
    End Class
End Namespace
