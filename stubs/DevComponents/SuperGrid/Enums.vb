' Stand-in for the DevComponents.DotNetBar.SuperGrid enumerations that the screens set.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Enum MouseEditMode
        [Default]
        SingleClick
        DoubleClick
        None
    End Enum

    Public Enum SelectionGranularity
        Cell
        Row
        RowWithCellHighlight
    End Enum

    Public Enum GridLines
        Both
        Horizontal
        Vertical
        None
    End Enum

    Public Enum ColumnAutoSizeMode
        NotSet
        None
        AllCells
        DisplayedCells
        ColumnHeader
        Fill
    End Enum
End Namespace
