' Stand-in for the small enums of FarPoint.Win (the Spread suite's shared drawing settings): visual styles,
' picture and text alignment, border styles and button placement, kept as the callers set them.
Namespace FarPoint.Win
    Public Enum VisualStyles
        Auto
        [On]
        Off
    End Enum

    Public Enum HorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum VerticalAlignment
        General
        Top
        Center
        Bottom
    End Enum

    Public Enum RenderStyle
        Normal
        Stretch
        StretchAndScale
        Tile
    End Enum

    Public Enum ComplexBorderSideStyle
        None
        Thin
        Medium
        Thick
        Dotted
        Dashed
        [Double]
        DoubleLine
        Solid
        Flat
    End Enum

    Public Enum BevelBorderType
        Raised
        Lowered
    End Enum

    Public Enum FocusRectangle
        None
        Cell
        Inset
    End Enum

    Public Enum ButtonAlign
        Left
        Right
    End Enum
End Namespace
