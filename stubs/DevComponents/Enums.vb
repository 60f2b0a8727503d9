' Stand-in for the DevComponents.DotNetBar enumerations that the screens set.
Namespace DevComponents.DotNetBar
    Public Enum eCornerType
        [Default]
        Square
        Rounded
        Diagonal
        Inherit
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
        Far
    End Enum

    Public Enum eDotNetBarStyle
        OfficeXP
        Office2003
        VS2005
        Office2007
        StyleManagerControlled
        Metro
        Windows7
        Office2010
        VS2010
        VisualStudio2010
        VisualStudio2012Light
        Office2016
    End Enum

    Public Enum eColorSchemePart
        None
        BarBackground
        BarBackground2
        BarCaptionText
        BarDockedBorder
        BarText
        CalendarTitleBackground
        CalendarTitleBackground2
        ItemPressedBackground
        ItemPressedBackground2
        ItemSeparator
        ItemText
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum

    Public Enum eStyleBorderType
        None
        Solid
        [Single]
        Dash
        Dot
        [Double]
    End Enum

    Public Enum eBorderType
        None
        SingleLine
    End Enum

    Public Enum eButtonColor
        Office2007WithBackground
        OrangeWithBackground
        BlueWithBackground
        DarkPurpleWithBackground
        BlueOrb
        Flat
        Office2010
        Office2010BlueWithBackground
    End Enum

    Public Enum eButtonStyle
        [Default]
        TextOnlyAlways
        ImageAndText
    End Enum

    Public Enum eButtonTextAlignment
        Center
        Left
        Right
    End Enum

    Public Enum eImagePosition
        Left
        Right
        Top
        Bottom
    End Enum

    Public Enum eShortcut
        None
        F2
        CtrlI
        CtrlU
        AltDown
        AltDownArrow
    End Enum

    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
    End Enum

    Public Enum eCheckBoxPosition
        Left
        Right
        Top
        Bottom
    End Enum

    Public Enum eItemAlignment
        Near
        Center
        Far
    End Enum

    Public Enum eHorizontalItemsAlignment
        Left
        Center
        Right
    End Enum

    Public Enum eDockSide
        None
        Left
        Right
        Top
        Bottom
        Document
    End Enum

    Public Enum eSymbolSet
        Awesome
        Material
    End Enum

    Public Enum eMenuVisibility
        VisibleIfRecentlyUsed
        VisibleAlways
    End Enum

    Public Enum eTabStripAlignment
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum eTabStripStyle
        Flat
        VS2005
        Office2007Dock
        VS2010
    End Enum

    Public Enum eTabLayoutType
        FitContainer
        FixedWithNavigationBox
        SingleLineFixed
    End Enum

    Public Enum eSuperTabStyle
        Office2007
        Office2010BackstageBlue
        BackstageOffice2010
        VisualStudio2008Document
    End Enum

    Public Enum eSuperTabLayoutType
        SingleLine
        SingleLineFit
        MultiLine
    End Enum

    Public Enum eToastPosition
        TopLeft
        TopCenter
        TopRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomLeft
        BottomCenter
        BottomRight
    End Enum

    Public Enum eToastGlowColor
        None
        Blue
        Red
    End Enum

    Public Enum eWatermarkBehavior
        HideOnFocus
        HideNonEmpty
        HideNonFocused
    End Enum
End Namespace
