' Stand-in for the DevComponents.Editors enumerations that the screens set.
Namespace DevComponents.Editors
    Public Enum eHorizontalAlignment
        Left
        Center
        Right
        Far = Right
    End Enum

    Public Enum eDateTimePickerFormat
        [Long]
        [Short]
        Time
        Custom
    End Enum

    Public Enum eTextAlignment
        Near
        Center
        Far
    End Enum
End Namespace
