' Stand-in for the DevComponents.DotNetBar.SuperGrid.Style enumerations that the screens set.
Namespace DevComponents.DotNetBar.SuperGrid.Style
    Public Enum Alignment
        NotSet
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

    Public Enum Tbool
        NotSet
        [True]
        [False]
    End Enum
End Namespace
