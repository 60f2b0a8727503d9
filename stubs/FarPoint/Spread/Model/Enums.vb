' Stand-in for the enums of FarPoint.Win.Spread.Model (the Spread sheet model): how formulas name cells, how
' equal neighbours merge, and how the user selects.
Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

    Public Enum MergePolicy
        None
        Always
        Restricted
    End Enum

    Public Enum SelectionPolicy
        [Single]
        Range
        MultiRange
    End Enum

    Public Enum SelectionUnit
        Cell
        Row
        Column
    End Enum

    Public Enum SortIndicator
        None
        Ascending
        Descending
    End Enum
End Namespace
