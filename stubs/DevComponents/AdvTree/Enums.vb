' Stand-in for the DevComponents.AdvTree enumerations that the screens set.
Namespace DevComponents.AdvTree
    Public Enum eNodeExpandVisibility
        Auto
        Visible
        Hidden
    End Enum
End Namespace
