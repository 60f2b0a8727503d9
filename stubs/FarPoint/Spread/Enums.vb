' Stand-in for the enums of FarPoint.Win.Spread (the Spread grid control): alignment, edit and selection
' modes, scroll bar, tab strip, tip, print and grid line settings, as the callers name them.
Namespace FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
        Justify
        Distributed
        [Default]
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
        Justify
        Distributed
        [Default]
    End Enum

    <Flags>
    Public Enum NonEmptyItemFlag
        Data = 1
        Style = 2
        Tag = 4
        Sparkline = 8
    End Enum

    Public Enum OperationMode
        Normal
        [ReadOnly]
        RowMode
        SingleSelect
        MultiSelect
        ExtendedSelect
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum InputMapMode
        WhenFocused
        WhenAncestorOfFocused
    End Enum

    Public Enum TabStripPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum TabStripButtonPolicy
        AsNeeded
        Always
        Never
        ShowArrowsAndMenu
    End Enum

    Public Enum GridLineType
        None
        Flat
        Raised
        Lowered
    End Enum

    Public Enum TextTipPolicy
        Off
        Fixed
        Floating
        FixedFocusOnly
        FloatingFocusOnly
    End Enum

    Public Enum PrintHeader
        UseDefault
        Inherit
        Show
        Hide
    End Enum

    <Flags>
    Public Enum ButtonDrawModes
        Always = 0
        CurrentCell = 1
        CurrentRow = 2
        CurrentColumn = 4
    End Enum

    Public Enum PrintOrientation
        Auto
        Portrait
        Landscape
    End Enum

    Public Enum PrintType
        All
        CellRange
        CurrentPage
        PageRange
    End Enum

    <Flags>
    Public Enum LegacyBehaviors
        None = 0
        [Default] = 19
    End Enum

    Public Enum HeaderAutoText
        Blank
        Numbers
        Letters
    End Enum

    Public Enum ResetOption
        None
        All
        Current
    End Enum
End Namespace
