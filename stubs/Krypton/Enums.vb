' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): the enums the suite names.

''' <summary>Look of a header strip. Primary is the default of a header group's first header.</summary>
Public Enum HeaderStyle
    Primary
    Secondary
    DockInactive
    HeaderSecondary
End Enum

''' <summary>Background style of panels, groups and grids (the suite also casts plain numbers to it).</summary>
Public Enum PaletteBackStyle
    PanelClient
    PanelAlternate
    FormMain
    TabCustom1
End Enum

''' <summary>Text style of a check box label (the suite only casts a number to it).</summary>
Public Enum LabelStyle
    Normal
End Enum

''' <summary>Glyph of a header button; ArrowUp / ArrowDown collapse and expand the group.</summary>
Public Enum PaletteButtonSpecStyle
    Generic
    ArrowUp
    ArrowDown
End Enum

''' <summary>Side of the header a button stands on.</summary>
Public Enum PaletteRelativeEdgeAlign
    Far
    Near
End Enum

''' <summary>What stays visible of a collapsed header group.</summary>
Public Enum HeaderGroupCollapsedTarget
    CollapsedToPrimary
    CollapsedToBoth
End Enum

<Flags()> _
Public Enum PaletteState
    Normal = 1
    Tracking = 2
    Checked = 4
End Enum

Public Enum PaletteContentStyle
    LabelNormalPanel
End Enum

Public Enum PaletteRibbonBackStyle
    RibbonTab
    RibbonGroupArea
End Enum

''' <summary>Ribbon text style (the suite only casts a number to it).</summary>
Public Enum PaletteRibbonTextStyle
    Normal
End Enum

''' <summary>Global palette choice. Office2007Blue keeps the number of the same entry in App's ThemedForm.Palettes.</summary>
Public Enum PaletteModeManager
    Office2007Blue = 2
End Enum
