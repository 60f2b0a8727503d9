' Stand-in for the small enums of FarPoint.Win.Spread.CellType that the cell types take.
Namespace FarPoint.Win.Spread.CellType
    ''' <summary>How a date-time cell shows its value (a Designer gives UserDefined as the number 5, beside its format).</summary>
    Public Enum DateTimeFormat
        ShortDate
        TimeOnly
        Custom
        UserDefined = 5
    End Enum

    ''' <summary>What a date-time cell keeps after an edit: the shown text, or a Date.</summary>
    Public Enum DateTimeEditorValue
        [String]
        DateTime
    End Enum

    ''' <summary>Which characters a text cell takes.</summary>
    Public Enum CharacterSet
        AllCharacters
        ASCII
        Numeric
    End Enum
End Namespace
