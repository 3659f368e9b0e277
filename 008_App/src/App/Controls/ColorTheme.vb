' Holds a set of named colors for drawing controls, each a settable property that the constructor
' fills with a default. A few defaults are built from other properties while the constructor runs.
' Color is a structure, so each of those is a copy, and changing the source property later does
' not update the one built from it.
Namespace App.Controls
Public NotInheritable Class ColorTheme

    Public Property PrimaryTextColor As Color
    Public Property SecondaryTextColor As Color
    Public Property HighlightBorderColor As Color
    Public Property HighlightFillColor As Color
    Public Property ShadowColor As Color
    Public Property FrameColor As Color
    Public Property IconColor As Color
    Public Property GridLineColor As Color

    Public Property OverlayBackColor As Color
    Public Property SeparatorColor As Color
    Public Property TranslucentLightColor As Color
    Public Property TranslucentDarkColor As Color
    Public Property AccentColor As Color
    Public Property AccentDarkColor As Color
    Public Property SelectionLightColor As Color
    Public Property SelectionDarkColor As Color

    Public Property HoverColor As Color
    Public Property ActiveBorderColor As Color
    Public Property ActiveTintColor As Color
    Public Property InactiveTintColor As Color
    Public Property ButtonColor As Color

    Public Property ButtonHoverColor As Color
    Public Property PanelColor As Color
    Public Property PanelBorderColor As Color
    Public Property PanelTextColor As Color
    Public Property ToolbarColor As Color

    Public Property FocusColor As Color
    Public Property PressedColor As Color
    Public Property PressedBorderColor As Color
    Public Property FocusBorderColor As Color

    ''' <summary>
    ''' Order matters here: ActiveBorderColor is set before the two tints made from it, and
    ''' SecondaryTextColor and HighlightBorderColor are set before the panel colors that copy them.
    ''' </summary>
    Public Sub New()
        Me.PrimaryTextColor = Color.Black
        Me.SecondaryTextColor = Color.Black
        ' The four-argument FromArgb puts alpha first, so 217 of 255 makes this border mostly
        ' opaque, while the three-argument calls give alpha 255.
        Me.HighlightBorderColor = Color.FromArgb(217, 104, 124, 172)
        Me.HighlightFillColor = Color.FromArgb(74, 170, 181, 208)
        Me.ShadowColor = Color.FromArgb(133, 133, 135)
        Me.FrameColor = Color.FromArgb(67, 83, 122)
        Me.IconColor = Color.White
        Me.SeparatorColor = Color.FromArgb(117, 125, 149)
        Me.GridLineColor = Color.FromArgb(191, 196, 206)
        Me.AccentDarkColor = Color.FromArgb(75, 75, 75)
        Me.OverlayBackColor = Color.FromArgb(3, 7, 13)
        ' FromArgb(alpha, color) keeps the RGB of the base color and replaces only its alpha, so
        ' 85 of 255 gives white at about one third opacity.
        Me.TranslucentLightColor = Color.FromArgb(85, Color.White)
        Me.SelectionLightColor = Color.FromArgb(1, Color.White)

        Me.TranslucentDarkColor = Color.FromArgb(150, Color.Black)
        Me.SelectionDarkColor = Color.FromArgb(100, Color.Black)
        Me.AccentColor = Color.FromArgb(48, 115, 206)
        Me.HoverColor = Color.White
        Me.ActiveBorderColor = Color.FromArgb(168, 216, 235)
        ' With 25 of 255 this tint is about 10% opaque, against 102 (about 40%) for the inactive
        ' tint on the next line.
        Me.ActiveTintColor = Color.FromArgb(25, Me.ActiveBorderColor)
        Me.InactiveTintColor = Color.FromArgb(102, Me.ActiveBorderColor)
        Me.ButtonColor = Color.FromArgb(241, 241, 241)
        Me.ButtonHoverColor = Color.FromArgb(226, 227, 227)
        Me.PanelColor = Color.White
        ' PanelBorderColor starts as black, and PanelTextColor takes HighlightBorderColor
        ' including its alpha of 217.
        Me.PanelBorderColor = Me.SecondaryTextColor
        Me.PanelTextColor = Me.HighlightBorderColor
        Me.ToolbarColor = Color.Black
        Me.FocusColor = Color.FromArgb(87, 198, 239)
        Me.FocusBorderColor = Color.FromArgb(112, 212, 255)
        Me.PressedColor = Color.FromArgb(24, 56, 158)
        Me.PressedBorderColor = Color.FromArgb(15, 58, 191)
    End Sub
End Class
End Namespace
