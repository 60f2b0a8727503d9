' Stand-in for the DevExpress.XtraEditors.Controls enums the screens set on editors.
Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default] = 0
        NoBorder = 1
        Simple = 2
        Flat = 3
        HotFlat = 4
        UltraFlat = 5
        Style3D = 6
        Office2003 = 7
    End Enum

    Public Enum ButtonPredefines
        Glyph = -5
        Ellipsis = 0
        Combo = 1
        Close = 2
        Delete = 3
        Plus = 4
        Minus = 5
        OK = 6
        DropDown = 7
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        DisableTextEditor = 1
        HideTextEditor = 2
    End Enum

    Public Enum CheckBoxStyle
        [Default] = 0
        CheckBox = 1
        Radio = 2
        SvgCheckBox1 = 3
        SvgRadio1 = 4
        SvgRadio2 = 5
    End Enum

    Public Enum EditValueChangedFiringMode
        [Default] = 0
        Buffered = 1
    End Enum
End Namespace
